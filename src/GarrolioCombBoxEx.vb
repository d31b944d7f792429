Namespace GarrolioCombBoxEx

    ''' <summary>
    ''' フォーカス中は OnBackColor、フォーカスが外れたら OutBackColor を背景色にするComboBox
    ''' </summary>
    Public Class GarrolioComboBoxEx
        Inherits ComboBox

        Public Property OnBackColor As Color = Color.White
        Public Property OutBackColor As Color = Color.White

        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            Me.BackColor = OnBackColor
            MyBase.OnEnter(e)
        End Sub

        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            Me.BackColor = OutBackColor
            MyBase.OnLeave(e)
        End Sub

    End Class

End Namespace
