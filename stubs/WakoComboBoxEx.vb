' Stand-in for the outside control WakoCombBoxEx.WakoComboBoxEx (not to be had here):
' a ComboBox whose back colour is OnBackColor while it has the focus and OutBackColor after.
Namespace WakoCombBoxEx
    Public Class WakoComboBoxEx
        Inherits ComboBox

        Public Property OnBackColor As Color = Color.White
        Public Property OutBackColor As Color = Color.White

        Protected Overrides Sub OnEnter(ByVal e As System.EventArgs)
            Me.BackColor = Me.OnBackColor
            MyBase.OnEnter(e)
        End Sub

        Protected Overrides Sub OnLeave(ByVal e As System.EventArgs)
            Me.BackColor = Me.OutBackColor
            MyBase.OnLeave(e)
        End Sub
    End Class
End Namespace
