' Plots timed count readings from m_X and m_Y as small boxes on a blue grid, with axis labels and
' summary statistics, shows the reading under the mouse, and prints a snapshot of the form. The
' load handler must run first, because it fills the extremes MINX/MAXX and MINY/MAXY. The paint,
' grid and mouse handlers all use these extremes to map between readings and pixels. Printing
' takes two steps: a screen capture into memoryImage, then a print job whose page handler draws
' that image.
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.Runtime.InteropServices.Marshal
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D

Public Class frmGraph
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Latest and earliest reading times. MAXX and MINX hold the same instants as OLE Automation
    ''' day counts, so the axis can be scaled with plain arithmetic.
    ''' </summary>
    Dim MAXXD As System.DateTime
    Dim MAXX As Double
    ''' <summary>
    ''' Largest and smallest counts, found once on load and shared by painting, the grid and the
    ''' mouse readout.
    ''' </summary>
    Dim MAXY As Single
    Dim MINXD As System.DateTime
    Dim MINX As Double
    Dim MINY As Single
    ''' <summary>
    ''' Snapshot of the form taken just before printing. PrintPage draws whatever it holds.
    ''' </summary>
    Dim memoryImage As Bitmap

#Region " Windows Form Designer generated code "

	Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

    Private Sub frmGraph_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starts from a fixed early time and from Date.MaxValue so that the readings replace both
        ' time extremes.
        MAXXD = "02/12/01 13:00:33"
        MAXY = 0
        MINY = 660000
        MINXD = Date.MaxValue
        Dim i As Integer
        For i = 0 To PLOTPOINTS - 1
            If MAXXD < m_X(i) Then
                MAXXD = m_X(i)
            End If
            If MINXD > m_X(i) Then
                MINXD = m_X(i)
            End If
            If MAXY < m_Y(i) Then
                MAXY = m_Y(i)
            End If
            If MINY > m_Y(i) Then
                MINY = m_Y(i)
            End If
        Next
        MAXX = MAXXD.ToOADate
        MINX = MINXD.ToOADate
        ' "####0" shows a count of 0 as 0, where "#####" leaves it empty.
        YMAX.Text = Format(MAXY, "####0")
        ' The middle label sits halfway between the extremes: counts from 100 to 500 give 300.
        YMED.Text = Format((MAXY - MINY) / 2 + MINY, "####0")
        YMIN.Text = Format(MINY, "####0")
        XMAX.Text = Format(MAXXD, "MM/dd/yy HH:mm:ss")
        XMED.Text = Format(DateTime.FromOADate(MINX + (MAXX - MINX) / 2), "MM/dd/yy HH:mm:ss")
        XMIN.Text = Format(MINXD, "MM/dd/yy HH:mm:ss")
        Dim AVERAGE As Single
        Dim SD As Single
        STATISTICS(AVERAGE, SD)
        TextBox1.Text = "Number of datapoints=" + Format(PLOTPOINTS, "#####") + vbNewLine + _
            "Maximum counts=" + Format(MAXY, "####0") + vbNewLine + _
            "Minimum counts=" + Format(MINY, "####0") + vbNewLine + _
            "Standard deviation=" + Format(SD, "#####.000") + vbNewLine + _
            "Average counts=" + Format(AVERAGE, "#####.000") + vbNewLine + _
            "Count period in seconds=" + Format(COUNTPERIOD, "#####")
    End Sub
    ''' <summary>
    ''' Works in two passes: first the mean, then the sample standard deviation, which divides the
    ''' summed squared deviations by PLOTPOINTS - 1. For counts 2, 4 and 6, the mean is 4, the
    ''' squares sum to 8, 8 / 2 = 4, and the SD is 2.
    ''' </summary>
    Public Sub STATISTICS(ByRef AVERAGE As Single, ByRef SD As Single)
        Dim i As Integer
        Dim SUM As Double = 0
        For i = 0 To PLOTPOINTS - 1
            SUM = SUM + m_Y(i)
        Next
        AVERAGE = SUM / PLOTPOINTS
        SUM = 0
        For i = 0 To PLOTPOINTS - 1
            SUM = (m_Y(i) - AVERAGE) ^ 2 + SUM
        Next
        SD = (SUM / (PLOTPOINTS - 1)) ^ 0.5
    End Sub
    Private Sub picGraph_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picGraph.Paint

        ' The shift is read back from YMAX.Text, so it is MAXY rounded.
        e.Graphics.TranslateTransform(0, -CInt(YMAX.Text))

        Dim i As Integer
        ' Readings that share one time or one count leave no range on that axis; a range of 1
        ' keeps the scale finite.
        Dim XSCALE As Double = picGraph.ClientSize.Width / If(MAXX > MINX, MAXX - MINX, 1)
        ' The negative Y scale flips the axis after the shift, so a count y lands at (MAXY - y) *
        ' Height / (MAXY - MINY). With a height of 200 and counts from 100 to 500, a count of 300
        ' lands at pixel 100.
        Dim YSCALE As Double = picGraph.ClientSize.Height / If(MAXY > MINY, MINY - MAXY, -1)
        e.Graphics.ScaleTransform(CSng(XSCALE), CSng(YSCALE), MatrixOrder.Append)

        'Now draw a rectangle for every one of our records
        Dim YHEIGHT As Single = (MAXY - MINY) / 100
        ' Each box is a hundredth of each range. It is shifted left by half that length and drawn
        ' 0.7 as wide, which leaves gaps between neighbours.
        Dim XLENGTH As Single = CSng(MAXX - MINX) / 100
        ' Clear ignores the transforms, so it can come after them.
        e.Graphics.Clear(picGraph.BackColor)
        ' A pen width of zero draws one-pixel lines whatever the scale.
        Dim BOXPEN As New Pen(Drawing.Color.Red, 0.0F)
        For i = 0 To PLOTPOINTS - 1
            ' X is measured from MINX, as the grid is, so the earliest reading sits at the left
            ' edge.
            e.Graphics.DrawRectangle(BOXPEN, CSng(m_X(i).ToOADate - MINX - XLENGTH / 2), m_Y(i) - YHEIGHT / 2, CSng(XLENGTH * 0.7), YHEIGHT)
        Next
        BOXPEN.Dispose()
        Grid(e)

        'draw grid lines
    End Sub

    Private Sub btnPRINT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPRINT.Click
        ' The capture must come first, since PrintPage draws whatever memoryImage holds.
        CaptureScreen()
        PrintDocument1.Print()
    End Sub

    Private Declare Function BitBlt Lib "gdi32.dll" ( _
      ByVal hdcDest As IntPtr, ByVal nXDest As Integer, ByVal nYDest As Integer, _
      ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hdcSrc As IntPtr, _
      ByVal nXSrc As Integer, ByVal nYSrc As Integer, ByVal dwRop As Integer) _
      As Long


    Private Sub CaptureScreen()
        Dim myGraphicsFromScreen As Graphics = Me.CreateGraphics
        ' Frees the bitmap from any earlier print before replacing it.
        If memoryImage IsNot Nothing Then memoryImage.Dispose()
        memoryImage = _
          New Bitmap(Me.Size.Width, Me.Size.Height, myGraphicsFromScreen)
        Dim myGraphicsFromPicture As Graphics = Graphics.FromImage(memoryImage)
        Dim src As IntPtr, dst As IntPtr

        ' Get device contexts via APIs and perform a bit block transfer
        ' to copy from one buffer to the other.
        src = myGraphicsFromScreen.GetHdc()
        dst = myGraphicsFromPicture.GetHdc()
        ' Only the client area is copied, starting at the top-left corner of a bitmap sized to the
        ' whole form.
        BitBlt(dst, 0, 0, Me.ClientRectangle.Width, _
               Me.ClientRectangle.Height, src, 0, 0, &HCC0020)
        ' Each device context is released before its Graphics is disposed, because the Graphics
        ' can't be drawn on while its handle is out.
        myGraphicsFromScreen.ReleaseHdc(src)
        myGraphicsFromPicture.ReleaseHdc(dst)
        myGraphicsFromScreen.Dispose()
        myGraphicsFromPicture.Dispose()


    End Sub


    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        e.Graphics.DrawImage(memoryImage, 0, 0)
    End Sub


    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    ' PLOT THE GRID LINES

    Public Sub Grid(ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim i As Integer

        ' DRAW HORIZONTAL AND VERTICAL LINES
        Dim BLUEPEN As New Pen(Drawing.Color.Blue, 0.0F)
        ' Nine interior lines per axis split each range into tenths. No lines are drawn at the
        ' extremes themselves.
        Dim YSTEP As Single = (MAXY - MINY) / 10
        Dim XSTEP As Single = CSng(MAXX - MINX) / 10
        For i = 1 To 9
            e.Graphics.DrawLine(BLUEPEN, 0.0F, MINY + (i * YSTEP), CSng(MAXX - MINX), MINY + (i * YSTEP))
            e.Graphics.DrawLine(BLUEPEN, i * XSTEP, MINY, i * XSTEP, MAXY)

        Next

        BLUEPEN.Dispose()

    End Sub

    Private Sub picGraph_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picGraph.MouseMove
        Dim X As Date
        Dim Y As Double
        ' Inverts the paint mapping: pixel row 0 gives MAXY and the last row gives MINY. With a
        ' height of 201 and counts from 100 to 500, e.Y = 100 gives 300.
        Y = MAXY - (CDbl(MAXY) - CDbl(MINY)) * e.Y / (picGraph.ClientSize.Height - 1)
        X = DateTime.FromOADate(MINX + (MAXX - MINX) * e.X / (picGraph.ClientSize.Width - 1))

        ' The parentheses in the two patterns are literal, so the pair shows as (time , count).
        TextBox2.Text = Format(X, "(MM/dd/yy HH:mm:ss") + " , " + Format(Y, "####0)")
    End Sub
End Class
