''' <summary>
''' Declares a public class with no members, so its instances hold no state and do nothing.
''' </summary>
Public Class countDown

End Class
