' Stand-in for the FocusedTextBox control library: a WinForms TextBox with focus colour, key filtering,
' character replacement, select-all on focus, Enter-to-next-control and a mandatory colour, written from this program's calls.
Namespace FocusedTextBox
    Public Class FocusedTextBox
        Inherits TextBox

        Private normalColor As Color = Color.Empty
        Public Property EnterFocusColor As Color = Color.Empty
        Public Property Mandatory As Boolean
        Public Property MandatoryColor As Color = Color.Empty
        Public Property NumericOnly As Boolean
        Public Property CharacterOnly As Boolean
        Public Property ReplaceApostrophe As Boolean
        Public Property ReplaceChar As Boolean
        Public Property ReplacePeriod As Boolean
        Public Property SelectAllText As Boolean
        Public Property EnterKey As Boolean

        Protected Overrides Sub OnEnter(e As EventArgs)
            If BackColor <> MandatoryColor OrElse normalColor.IsEmpty Then normalColor = BackColor
            If Not EnterFocusColor.IsEmpty AndAlso Not [ReadOnly] Then BackColor = EnterFocusColor
            If SelectAllText Then BeginInvoke(New MethodInvoker(AddressOf SelectAll))
            MyBase.OnEnter(e)
        End Sub

        Protected Overrides Sub OnLeave(e As EventArgs)
            If Not normalColor.IsEmpty Then BackColor = normalColor
            ShowMandatory()
            MyBase.OnLeave(e)
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            If Not Focused Then ShowMandatory()
            MyBase.OnTextChanged(e)
        End Sub

        Private Sub ShowMandatory()
            If Not Mandatory OrElse MandatoryColor.IsEmpty Then Return
            If Text.Trim = "" AndAlso BackColor <> MandatoryColor Then
                normalColor = BackColor
                BackColor = MandatoryColor
            ElseIf Text.Trim <> "" AndAlso BackColor = MandatoryColor AndAlso Not normalColor.IsEmpty Then
                BackColor = normalColor
            End If
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            Dim c As Char = e.KeyChar
            If c = ChrW(13) AndAlso EnterKey AndAlso Not Multiline Then
                e.Handled = True
                Parent?.SelectNextControl(Me, True, True, True, True)
            ElseIf Not Char.IsControl(c) Then
                If NumericOnly AndAlso Not (Char.IsDigit(c) OrElse ".,-".Contains(c)) Then e.Handled = True
                If CharacterOnly AndAlso Not (Char.IsLetter(c) OrElse c = " "c) Then e.Handled = True
                If ReplaceApostrophe AndAlso c = "'"c Then e.KeyChar = "`"c
                If ReplacePeriod AndAlso c = "."c Then e.KeyChar = ","c
                If ReplaceChar AndAlso "\/:*?""<>|".Contains(c) Then e.KeyChar = "-"c
            End If
            MyBase.OnKeyPress(e)
        End Sub
    End Class
End Namespace
