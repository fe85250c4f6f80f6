''' <summary>
''' The splash screen My.Application shows while frmLogin is made.
''' </summary>
Public Class LoadSplashScreen

End Class
