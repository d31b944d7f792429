Namespace GarrolioCombBoxEx

    ''' <summary>
    ''' フォーカス中は OnBackColor、フォーカスが外れたら OutBackColor を背景色にする ComboBox（WakoComboBoxEx と同じ）
    ''' </summary>
    Public Class GarrolioComboBoxEx
        Inherits WakoCombBoxEx.WakoComboBoxEx

    End Class

End Namespace
