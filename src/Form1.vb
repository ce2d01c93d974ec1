''' <summary>
''' Shows pages of Multipage.tiff from the startup folder in the TiffViewer1 control, and lets the
''' user move through them or export the current page. The current page number is kept only as text
''' in txtPageNo. Each navigation handler first rewrites that box and then loads the page number it
''' now holds, so the box and the shown page stay in step. Upper bounds come from GetTiffPageCount
''' on the same file, which is called again on each click that checks them. The export buttons
''' differ only in the format string they pass and the extension their message names.
''' </summary>
Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment; Application.Run blocks until Form1 closes.
    ''' </summary>
    <System.STAThread()> _
    Public Shared Sub Main()
        Application.Run(New Form1)
    End Sub
    ''' <summary>
    ''' Repeats the startup steps of Form1_Load. Integers assigned to Text are converted to strings
    ''' implicitly.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        TiffViewer1.LoadTiffPage(Application.StartupPath & "\Multipage.tiff", 1)
        lblTotalPage.Text = TiffViewer1.GetTiffPageCount(Application.StartupPath & "\Multipage.tiff")
        txtPageNo.Text = 1
    End Sub

    Private Sub cmdGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGo.Click
        Dim pageCount As Integer
        ' Like the arrow buttons, the typed page number is clamped to the page range; text that is
        ' not a number counts as 0 and so goes to page 1.
        pageCount = TiffViewer1.GetTiffPageCount(Application.StartupPath & "\Multipage.tiff")
        ' With 5 pages, "7.6" becomes 5 and "2.6" becomes 3, because CInt rounds.
        If Val(txtPageNo.Text) < 1 Then
            txtPageNo.Text = 1
        ElseIf Val(txtPageNo.Text) > pageCount Then
            txtPageNo.Text = pageCount
        Else
            txtPageNo.Text = CInt(Val(txtPageNo.Text))
        End If
        ' CInt cannot fail here, since every branch above leaves a whole number in the box.
        TiffViewer1.LoadTiffPage(Application.StartupPath & "\Multipage.tiff", CInt(txtPageNo.Text))
    End Sub

    Private Sub cmdTop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTop.Click
        ' Page 1 is loaded without asking for the page count.
        txtPageNo.Text = 1
        TiffViewer1.LoadTiffPage(Application.StartupPath & "\Multipage.tiff", CInt(txtPageNo.Text))
    End Sub

    Private Sub cmdPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrev.Click
        ' Text that is not a number counts as 0. Any value at or below 1, such as 0 or -3, is
        ' reset to 1, while "3" becomes 2.
        If Val(txtPageNo.Text) > 1 Then
            txtPageNo.Text = Val(txtPageNo.Text) - 1
        Else
            txtPageNo.Text = 1
        End If
        ' A fractional entry such as "2.5" becomes "1.5", and CInt rounds half to even, so page 2
        ' loads.
        TiffViewer1.LoadTiffPage(Application.StartupPath & "\Multipage.tiff", CInt(txtPageNo.Text))
    End Sub

    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        Dim pageCount As Integer
        pageCount = TiffViewer1.GetTiffPageCount(Application.StartupPath & "\Multipage.tiff")
        ' With 5 pages, "4" goes to 5, while "5" or "9" stays at 5. Non-numeric text counts as 0
        ' and goes to page 1.
        If Val(txtPageNo.Text) < pageCount Then
            txtPageNo.Text = Val(txtPageNo.Text) + 1
        Else
            txtPageNo.Text = pageCount
        End If
        TiffViewer1.LoadTiffPage(Application.StartupPath & "\Multipage.tiff", CInt(txtPageNo.Text))
    End Sub

    Private Sub cmdBottom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBottom.Click
        ' Pages are numbered from 1, so the last page number equals the page count.
        txtPageNo.Text = TiffViewer1.GetTiffPageCount(Application.StartupPath & "\Multipage.tiff")
        TiffViewer1.LoadTiffPage(Application.StartupPath & "\Multipage.tiff", CInt(txtPageNo.Text))
    End Sub

    Private Sub cmdBMP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBMP.Click
        ' Uses the page number in the box as it stands; if the text is not a number, CInt throws
        ' InvalidCastException.
        TiffViewer1.ExportTiffPage(Application.StartupPath & "\Multipage.tiff", "c:\tmpmulti", "BMP", CInt(txtPageNo.Text))
        ' The message is fixed text shown after the call returns, not a result reported by
        ' ExportTiffPage.
        MsgBox("Export c:\tmpmulti.bmp is Completed!")

    End Sub

    Private Sub cmdGIF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGIF.Click
        TiffViewer1.ExportTiffPage(Application.StartupPath & "\Multipage.tiff", "c:\tmpmulti", "GIF", CInt(txtPageNo.Text))
        MsgBox("Export c:\tmpmulti.gif is Completed!")

    End Sub

    Private Sub cmdJPG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdJPG.Click
        TiffViewer1.ExportTiffPage(Application.StartupPath & "\Multipage.tiff", "c:\tmpmulti", "JPG", CInt(txtPageNo.Text))
        MsgBox("Export c:\tmpmulti.jpg is Completed!")

    End Sub

    Private Sub cmdPNG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPNG.Click
        TiffViewer1.ExportTiffPage(Application.StartupPath & "\Multipage.tiff", "c:\tmpmulti", "PNG", CInt(txtPageNo.Text))
        MsgBox("Export c:\tmpmulti.png is Completed!")

    End Sub
    Private Sub cmdTIF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTIF.Click
        TiffViewer1.ExportTiffPage(Application.StartupPath & "\Multipage.tiff", "c:\tmpmulti", "TIF", CInt(txtPageNo.Text))
        MsgBox("Export c:\tmpmulti.tif is Completed!")

    End Sub

    ''' <summary>
    ''' Shows page 1 and the page total as soon as the form opens, so the arrow buttons have a
    ''' starting page.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TiffViewer1.LoadTiffPage(Application.StartupPath & "\Multipage.tiff", 1)
        lblTotalPage.Text = TiffViewer1.GetTiffPageCount(Application.StartupPath & "\Multipage.tiff")
        txtPageNo.Text = 1

    End Sub
End Class
