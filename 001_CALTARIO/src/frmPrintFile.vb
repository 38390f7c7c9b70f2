' Lets the user pick an .rpt report file and shows it in the Crystal Reports viewer. The start
' folder depends on the shared PrintfromFormName value. The form stays minimized while the dialog
' is open, then takes its size from the "WindowState" setting, or closes itself if the dialog is
' cancelled.
Option Strict Off
Option Explicit On

Public Class frmPrintFile
    Inherits System.Windows.Forms.Form
#Region " Windows フォーム デザイナで生成されたコード "

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

#End Region


    Private Sub frmPrintFile_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized

        Dim ofp As New OpenFileDialog
        Dim tmpString As String
        Dim stream As System.IO.Stream

        ' Schedule callers start in the スケジュール subfolder; any other caller starts at the reports
        ' root.
        Select Case PrintfromFormName
            Case "frmScheduleList", "mainmenu_GakkiSchedule"
                ofp.InitialDirectory = ReportsFilePath & "\スケジュール\"
            Case "mainmenu_Schedule"
                ofp.InitialDirectory = ReportsFilePath & "\スケジュール\"
            Case Else
                ofp.InitialDirectory = ReportsFilePath & "\"
        End Select

        ofp.Filter = "印刷ファイル (*.rpt)|*.rpt"
        ofp.FilterIndex = 2
        ofp.RestoreDirectory = True

        If ofp.ShowDialog() = DialogResult.OK Then
            ofp.Dispose()
            ' The stream only checks that the file opens; the viewer loads the report from the
            ' path, and Finally closes the stream.
            stream = ofp.OpenFile()
            If Not stream Is Nothing Then
                Try
                    tmpString = IniSara_InitialValues("WindowState").ToString
                    ' "1" maximizes the window; any other value gives a normal window.
                    If tmpString = "1" Then
                        Me.WindowState = FormWindowState.Maximized
                    Else
                        Me.WindowState = FormWindowState.Normal
                    End If

                    Me.CrystalReportViewer1.ReportSource = ofp.FileName

                Finally
                    stream.Close()
                End Try
            End If
        Else
            Me.Close()
        End If
    End Sub

End Class
