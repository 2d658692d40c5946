Imports System.Runtime.InteropServices
Partial Public Class DialogSearch
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Raster operation for BitBlt that copies the source pixels unchanged into the destination.
    ''' </summary>
    Private Const SRCCOPY As Integer = &HCC0020
    <DllImport("gdi32.dll")> _
    Private Shared Function BitBlt(ByVal hDestDC As IntPtr, ByVal x As Integer, ByVal y As Integer, _
           ByVal nWith As Integer, ByVal nHeight As Integer, ByVal hSrcDC As IntPtr, _
           ByVal xSrc As Integer, ByVal ySrc As Integer, ByVal dwRop As Integer) As Integer
    End Function

    ''' <summary>
    ''' Setting Cancel lets the caller of ShowDialog tell this close apart from a confirmed search.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub ButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrint.Click
        ScreenShotView()
    End Sub

    Private Sub ScreenShotFile()

    End Sub

    Private Sub ScreenShotView()
        ' Between GetHdc and ReleaseHdc each Graphics object has its device context locked, so
        ' nothing may draw through formGraph or g in that span.
        Dim formGraph As Graphics = Me.CreateGraphics()
        'Create image. 
        Dim exmage As New Bitmap(Me.ClientRectangle.Width, _
              Me.ClientRectangle.Height, formGraph)
        'Create graphics object for alteration. 
        Dim g As Graphics = Graphics.FromImage(exmage)
        'Get handle to graphics object. 
        Dim dc1 As IntPtr = formGraph.GetHdc
        'Get handle to destination DC. 
        Dim dc2 As IntPtr = g.GetHdc
        'Transfer the screen image to the bitmap. 
        BitBlt(dc2, 0, 0, Me.ClientRectangle.Width, _
             Me.ClientRectangle.Height, dc1, 0, 0, SRCCOPY)
        'Release the device context from the graphics object.  
        formGraph.ReleaseHdc(dc1)
        'Release the device context from the graphics object.  
        g.ReleaseHdc(dc2)
        g.Dispose()
        formGraph.Dispose()
        ' Disposing the earlier preview makes the next Show open a fresh window. Any error here is
        ' ignored so the preview still appears.
        Try
            DialogSearchScreenShot.Dispose()
        Catch ex As Exception

        End Try
        'Display the image. 
        DialogSearchScreenShot.Show()
        ' The preview keeps this bitmap for display, so it is not disposed here.
        DialogSearchScreenShot.PictureBox1.Image = exmage
    End Sub

End Class
