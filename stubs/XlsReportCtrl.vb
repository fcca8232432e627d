' Stand-in for the outside report engine VBReport.XlsReportCtrl.XlsReportCtrl (not to be had here).
' Where the real engine fills an Excel template and hands the report to Excel, this one writes the
' pages it is given, page by page, to a text file beside the template (the template's name with .txt).
Namespace VBReport.XlsReportCtrl
    Public Enum xlCtrlMode
        def
    End Enum

    Public Class XlsReportCtrl
        Inherits Control

        Public Property CtrlMode As xlCtrlMode = xlCtrlMode.def

        Private objWriter As System.IO.StreamWriter
        Private strSheetName As String
        Private intPage As Integer
        Private objPage As New SortedDictionary(Of Integer, SortedDictionary(Of Integer, String))

        Public Sub ReportStart(ByVal strTemplate As String)
            objWriter = New System.IO.StreamWriter(System.IO.Path.ChangeExtension(strTemplate, ".txt"), False)
            intPage = 0
        End Sub

        Public Sub PageStart(ByVal strSheet As String)
            strSheetName = strSheet
            intPage += 1
            objPage.Clear()
        End Sub

        Public WriteOnly Property Cell(ByVal intRow As Integer, ByVal intCol As Integer) As String
            Set(ByVal value As String)
                If Not objPage.ContainsKey(intRow) Then objPage(intRow) = New SortedDictionary(Of Integer, String)
                objPage(intRow)(intCol) = value
            End Set
        End Property

        Public Sub PageEnd()
            objWriter.WriteLine("=== " & strSheetName & " " & intPage & " ===")
            For Each objRow As SortedDictionary(Of Integer, String) In objPage.Values
                objWriter.WriteLine(String.Join(" | ", objRow.Values))
            Next
        End Sub

        Public Sub ReportEnd()
            objWriter.Close()
        End Sub
    End Class
End Namespace
