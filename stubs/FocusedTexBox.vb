' Stand-in for the FocusedTBox control library, which no registry serves: a TextBox with the four
' properties the forms' designers set, written from what the forms expect of them.
Namespace Global.FocusedTBox

    ''' <summary>
    ''' A TextBox that takes EnterFocusColor while it is the active box, shows MandatoryColor while
    ''' it is Mandatory and empty, and takes only digits (and control keys) when NumbersOnly is set.
    ''' Color.Empty and False leave it a plain TextBox.
    ''' </summary>
    Public Class FocusedTexBox
        Inherits System.Windows.Forms.TextBox

        Public Property EnterFocusColor As Color = Color.Empty
        Public Property Mandatory As Boolean
        Public Property MandatoryColor As Color = Color.Empty
        Public Property NumbersOnly As Boolean

        ' The box's own back colour, kept while one of the two colours above is shown.
        Private PlainColor As Color
        Private Coloured As Boolean
        Private HasFocus As Boolean

        Private Sub Recolour()
            Dim c As Color = Color.Empty
            If HasFocus AndAlso Not EnterFocusColor.IsEmpty Then
                c = EnterFocusColor
            ElseIf Mandatory AndAlso TextLength = 0 AndAlso Not MandatoryColor.IsEmpty Then
                c = MandatoryColor
            End If
            If Not Coloured Then PlainColor = BackColor
            Coloured = Not c.IsEmpty
            BackColor = If(Coloured, c, PlainColor)
        End Sub

        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            HasFocus = True : Recolour()
            MyBase.OnEnter(e)
        End Sub

        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            HasFocus = False : Recolour()
            MyBase.OnLeave(e)
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            Recolour()
            MyBase.OnTextChanged(e)
        End Sub

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            If NumbersOnly AndAlso Not Char.IsDigit(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then e.Handled = True
            MyBase.OnKeyPress(e)
        End Sub

    End Class

End Namespace
