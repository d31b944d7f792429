Namespace WakoDateTimePicker

    ''' <summary>
    ''' 日付入力用の DateTimePicker
    ''' </summary>
    Public Class WakoDateTimePicker
        Inherits DateTimePicker

    End Class

End Namespace
