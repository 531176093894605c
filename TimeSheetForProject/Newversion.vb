''' <summary>
''' Declares a public class with no members, so instances carry no state or behaviour.
''' </summary>
Public Class Newversion

End Class
