''' <summary>
''' Asks for the password that opens the options
''' </summary>
Public Class FrmEnterPassword

    ''' <summary>
    ''' The password as typed
    ''' </summary>
    Public ReadOnly Property Password As String
        Get
            Return txtPassword.Text
        End Get
    End Property

End Class
