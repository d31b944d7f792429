Namespace GarrolioTextBoxEx

    ''' <summary>
    ''' フォーカス中は OnBackColor、フォーカスが外れたら OutBackColor を背景色にする TextBox（WakoTextBoxEx と同じ）
    ''' </summary>
    Public Class GarrolioTextBoxEx
        Inherits WakoTextBoxEx.WakoTextBoxEx

    End Class

End Namespace
