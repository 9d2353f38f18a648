' Stand-in for the maker's RenleTro.OnScreenKeyboardButton control, which no registry serves: a
' click starts the machine's on-screen keyboard, a host program (xvkbd here), and gives the focus
' to FocusControl.
Imports System.Windows.Forms

Namespace RenleTro

    Public Class OnScreenKeyboardButton
        Inherits Button

        Public Property FocusControl As Control

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            Process.Start("xvkbd")
            If FocusControl IsNot Nothing Then FocusControl.Focus()
        End Sub
    End Class

End Namespace
