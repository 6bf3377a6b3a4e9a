''' <summary>
''' Shown by ConnectToSW while the add-in connects: the TPicMan picture, without a border.
''' </summary>
Public Class frmSplashScreen

End Class
