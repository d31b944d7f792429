' Stand-in for VB-Report's XlsReportCtrl, the commercial Excel report control that frmMain places on its form.
' Only what frmMain and its designer use is here.

Namespace Global.VBReport.XlsReportCtrl

    Public Enum xlCtrlMode
        Normal = 0
    End Enum

    Public Class XlsReportCtrl
        Inherits System.Windows.Forms.UserControl

        Public Property CtrlMode As xlCtrlMode
        Public Property TempPath As String = ""

    End Class

End Namespace
