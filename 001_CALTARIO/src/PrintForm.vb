' Prints a snapshot of a form. b first calls CaptureScreen, which copies the form's pixels into
' the bitmap kept in memoryImage. It then starts a PrintDocument whose PrintPage handler draws
' that stored bitmap at the page's top-left corner. The capture has to finish before Print is
' called, because the handler only reads memoryImage and never captures anything itself.
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing

Friend Class PrintForm

    Private memoryImage As Bitmap

    Public Sub b(ByVal frm As Form)
        Me.CaptureScreen(frm) ' フォームのキャプチャ
        Dim pd As PrintDocument = New PrintDocument
        AddHandler pd.PrintPage, AddressOf Me.PrintDocument1_PrintPage
        pd.Print()
    End Sub

    Private Sub CaptureScreen(ByVal frm As Form)
        Dim myGraphics As Graphics = frm.CreateGraphics()
        Dim s As Size = frm.Size
        Me.memoryImage = New Bitmap(s.Width, s.Height, myGraphics)
        Dim memoryGraphics As Graphics = Graphics.FromImage(Me.memoryImage)
        ' BitBlt works on raw device-context handles, so both handles are taken here and released
        ' again before the two Graphics objects are disposed.
        Dim dc1 As IntPtr = myGraphics.GetHdc
        Dim dc2 As IntPtr = memoryGraphics.GetHdc
        PrintForm.BitBlt(dc2, 0, 0, frm.ClientRectangle.Width, frm.ClientRectangle.Height, dc1, 0, 0, 13369376)
        myGraphics.ReleaseHdc(dc1)
        memoryGraphics.ReleaseHdc(dc2)
        memoryGraphics.Dispose()
        myGraphics.Dispose()
    End Sub

    <DllImport("gdi32.dll", EntryPoint:="BitBlt")> _
    Private Shared Function BitBlt(ByVal hdcDest As IntPtr, ByVal nXDest As Integer, ByVal nYDest As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hdcSrc As IntPtr, ByVal nXSrc As Integer, ByVal nYSrc As Integer, ByVal dwRop As Integer) As Boolean
    End Function

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        e.Graphics.DrawImage(Me.memoryImage, 0, 0)
    End Sub

End Class
