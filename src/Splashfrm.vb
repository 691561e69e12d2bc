''' <summary>The splash window: the AboutBox, which holds the logo and the version.</summary>
Public Class Splashfrm
    Inherits AboutBox
End Class
