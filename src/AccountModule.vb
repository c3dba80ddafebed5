''' <summary>
''' The account signed in, set by FrmLogin.
''' </summary>
Public Module AccountModule
    Public CurrentUser As New UserModel
End Module
