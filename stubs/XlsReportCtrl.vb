' Stand-in for VB-Report's XlsReportCtrl, the commercial Excel report control that frmMain places on its form.
' Only what frmMain and its designer use is here. It fills the template with NPOI and writes the workbook
' (Option.SaveName in TempPath, else the program folder). The preview window and the printer are devices and
' are not rebuilt: Out.PreView and Out.DoPrint write the file only; the View* options are kept, not shown.
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel

Namespace Global.VBReport.XlsReportCtrl

    Public Enum xlCtrlMode
        Normal = 0
    End Enum

    Public Enum xlPageCenter
        Horizontal = 1
    End Enum

    Public Enum xlViewZoom
        WholePage = -2
    End Enum

    Public Class XlsReportCtrl
        Inherits System.Windows.Forms.UserControl

        Public Property CtrlMode As xlCtrlMode
        Public Property TempPath As String = ""
        Public Property FileName As String = ""
        Public ReadOnly Property Start As New XlsStart(Me)
        Public ReadOnly Property Page As New XlsPage(Me)
        Public ReadOnly Property [Option] As New XlsOption
        Public ReadOnly Property Out As New XlsOut(Me)

        Friend objBook As HSSFWorkbook
        Friend objSheet As ISheet
        Friend intTemplates As Integer

        Public Function Cell(ByVal strAddress As String) As XlsCell
            Dim objRef As New NPOI.SS.Util.CellReference(strAddress)
            Return Pos(objRef.Col, objRef.Row)
        End Function

        Public Function Pos(ByVal intCol As Integer, ByVal intRow As Integer) As XlsCell
            Dim objRow As IRow = If(objSheet.GetRow(intRow), objSheet.CreateRow(intRow))
            Return New XlsCell(If(objRow.GetCell(intCol), objRow.CreateCell(intCol)))
        End Function

        '書込み: テンプレートのシートを除き、ページだけのブックにする
        Friend Sub Save()
            For I As Integer = 1 To intTemplates
                objBook.RemoveSheetAt(0)
            Next
            intTemplates = 0
            objBook.SetActiveSheet(0)
            objBook.SetSelectedTab(0)
            Dim strFolder As String = If(String.IsNullOrEmpty(TempPath), System.Windows.Forms.Application.StartupPath, TempPath)
            Using objStream As New IO.FileStream(IO.Path.Combine(strFolder, [Option].SaveName), IO.FileMode.Create)
                objBook.Write(objStream)
            End Using
        End Sub
    End Class

    Public Class XlsStart
        Private ReadOnly objCtrl As XlsReportCtrl

        Friend Sub New(ByVal objWCtrl As XlsReportCtrl)
            objCtrl = objWCtrl
        End Sub

        Public Sub File()
            Using objStream As IO.FileStream = IO.File.OpenRead(objCtrl.FileName)
                objCtrl.objBook = New HSSFWorkbook(objStream)
            End Using
            objCtrl.intTemplates = objCtrl.objBook.NumberOfSheets
        End Sub
    End Class

    Public Class XlsPage
        Private ReadOnly objCtrl As XlsReportCtrl
        Public ReadOnly Property Attr As XlsPageAttr

        Friend Sub New(ByVal objWCtrl As XlsReportCtrl)
            objCtrl = objWCtrl
            Attr = New XlsPageAttr(objWCtrl)
        End Sub

        '新しいページ = テンプレートのシートのコピー。名前はNo、使用済みならNo(ページ番号)
        Public Sub Begin(ByVal strSheet As String, ByVal strNo As String)
            With objCtrl
                .objSheet = .objBook.CloneSheet(.objBook.GetSheetIndex(strSheet))
                Dim intPage As Integer = .objBook.NumberOfSheets - .intTemplates
                If .objBook.GetSheet(strNo) IsNot Nothing Then strNo = strNo & "(" & intPage & ")"
                .objBook.SetSheetName(.objBook.NumberOfSheets - 1, strNo)
            End With
        End Sub

        Public Sub [End]()
            objCtrl.objSheet = Nothing
        End Sub
    End Class

    Public Class XlsPageAttr
        Private ReadOnly objCtrl As XlsReportCtrl

        Friend Sub New(ByVal objWCtrl As XlsReportCtrl)
            objCtrl = objWCtrl
        End Sub

        Public WriteOnly Property Center As xlPageCenter
            Set(ByVal value As xlPageCenter)
                objCtrl.objSheet.HorizontallyCenter = (value = xlPageCenter.Horizontal)
            End Set
        End Property
    End Class

    Public Class XlsCell
        Private ReadOnly objCell As ICell

        Friend Sub New(ByVal objWCell As ICell)
            objCell = objWCell
        End Sub

        Public WriteOnly Property Value As Object
            Set(ByVal value As Object)
                If TypeOf value Is String Then
                    objCell.SetCellValue(CStr(value))
                Else
                    objCell.SetCellValue(CDbl(value))
                End If
            End Set
        End Property
    End Class

    Public Class XlsOption
        Public Property ViewCaption As String
        Public Property ViewWindowState As System.Windows.Forms.FormWindowState
        Public Property SaveName As String
        Public Property ViewZoom As xlViewZoom

        'プリンタのダイアログは装置側のもので出さない。印刷先があるかを返す
        Public Function SetPrinter(ByVal blnDialog As Boolean, ByVal strPrinter As String) As Boolean
            Dim objList As System.Drawing.Printing.PrinterSettings.StringCollection = System.Drawing.Printing.PrinterSettings.InstalledPrinters
            Return objList.Count > 0 AndAlso (String.IsNullOrEmpty(strPrinter) OrElse objList.Cast(Of String)().Contains(strPrinter))
        End Function
    End Class

    Public Class XlsOut
        Private ReadOnly objCtrl As XlsReportCtrl

        Friend Sub New(ByVal objWCtrl As XlsReportCtrl)
            objCtrl = objWCtrl
        End Sub

        Public Sub PreView()
            objCtrl.Save()
        End Sub

        Public Sub DoPrint(ByVal strName As String)
            objCtrl.Save()
        End Sub
    End Class

End Namespace
