' Stand-in for the maker's RenleTro.Windows.Forms library, which no registry serves: the
' touch-screen message box and the input validator of the Options form.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports System.Windows.Forms

Namespace RenleTro.Windows.Forms

    Public NotInheritable Class BigMessageBox
        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon, Optional defaultButton As MessageBoxDefaultButton = MessageBoxDefaultButton.Button1, Optional options As MessageBoxOptions = 0) As DialogResult
            Return MessageBox.Show(text, caption, buttons, icon, defaultButton, options)
        End Function
    End Class

    ''' <summary>
    ''' Each Add puts the value into the control and registers its rule; IsControlValid checks it.
    ''' </summary>
    Public Class FormValidator
        Private ReadOnly mRules As New Dictionary(Of Control, Func(Of String, Boolean))

        Public Event MovingFocusToControl(ctrl As Control)

        Public Sub AddNotBlank(ctrl As Control, value As String)
            AddCustomRegEx(ctrl, value, "", False)
        End Sub

        ''' <summary>
        ''' An empty pattern matches anything.
        ''' </summary>
        Public Sub AddCustomRegEx(ctrl As Control, value As String, pattern As String, allowBlank As Boolean)
            AddRule(ctrl, value, allowBlank, Function(text) Regex.IsMatch(text, pattern))
        End Sub

        ''' <summary>
        ''' With allowThousands, group separators may stand in the number.
        ''' </summary>
        Public Sub AddInteger(ctrl As Control, value As Integer, min As Integer, max As Integer, allowBlank As Boolean, allowThousands As Boolean)
            AddRule(ctrl, value.ToString(), allowBlank, Function(text) IsNumberInRange(text, min, max, 0, allowThousands))
        End Sub

        ''' <summary>
        ''' A number with more than decimals decimal places fails.
        ''' </summary>
        Public Sub AddDouble(ctrl As Control, value As Double, min As Double, max As Double, decimals As Integer, allowBlank As Boolean, allowThousands As Boolean)
            AddRule(ctrl, value.ToString(), allowBlank, Function(text) IsNumberInRange(text, min, max, decimals, allowThousands))
        End Sub

        Public Function IsControlValid(ctrl As Control) As Boolean
            Dim rule As Func(Of String, Boolean) = Nothing
            If mRules.TryGetValue(ctrl, rule) AndAlso Not rule(ctrl.Text) Then
                RaiseEvent MovingFocusToControl(ctrl)
                Return False
            End If
            Return True
        End Function

        Private Sub AddRule(ctrl As Control, value As String, allowBlank As Boolean, rule As Func(Of String, Boolean))
            ctrl.Text = value
            mRules(ctrl) = Function(text) If(text.Trim() = "", allowBlank, rule(text))
        End Sub

        Private Shared Function IsNumberInRange(text As String, min As Double, max As Double, decimals As Integer, allowThousands As Boolean) As Boolean
            Dim number As Double
            Dim style As NumberStyles = NumberStyles.Float Or If(allowThousands, NumberStyles.AllowThousands, NumberStyles.None)
            Return Double.TryParse(text, style, CultureInfo.CurrentCulture, number) AndAlso number >= min AndAlso number <= max AndAlso Math.Round(number, decimals) = number
        End Function
    End Class

End Namespace
