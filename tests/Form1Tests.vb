' Drives Form1 as Form1.Main does: a new form, shown (which raises Load), clicked on its own buttons.
<Collection("Form1")>
Public Class Form1Tests
    Implements System.IDisposable

    ' Background colour of each page of Multipage.tiff, page 1 first.
    Private Shared ReadOnly PageColours As Color() = {Color.FromArgb(208, 32, 32), Color.FromArgb(32, 160, 32), Color.FromArgb(32, 64, 208)}

    ''' <summary>
    ''' xUnit builds a new instance of the test class for each test, so every test starts with its
    ''' own freshly created form.
    ''' </summary>
    Private ReadOnly form As New WindowsApplication1.Form1

    Public Sub New()
        ' Show raises Load, and the tests rely on Load to show page 1 and the page count before
        ' any click, as StartShowsPageOneAndThePageCount checks.
        form.Show()
    End Sub

    Public Sub Dispose() Implements System.IDisposable.Dispose
        form.Dispose()
    End Sub

    Private Function Control(Of T)(ByVal name As String) As T
        ' The controls are found by name as non-public instance properties of Form1. A misspelt
        ' name makes GetProperty return Nothing, so GetValue then throws.
        Dim flags = System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance
        Return CType(GetType(WindowsApplication1.Form1).GetProperty(name, flags).GetValue(form), T)
    End Function

    Private Sub Click(ByVal name As String)
        Control(Of Button)(name).PerformClick()
    End Sub

    ''' <summary>The page whose background colour lies nearest the image's corner.</summary>
    Private Shared Function PageOf(ByVal image As Image) As Integer
        ' The pixel at (5,5) stands for the page background.
        Dim corner = CType(image, Bitmap).GetPixel(5, 5)
        ' Distance is the sum of the R, G and B differences, with CInt keeping the Byte
        ' subtraction from going below zero. For example, a corner of (200,40,30) lies 18 from red
        ' and 290 from green, so it counts as page 1, and lossy JPG or GIF colours still match.
        Dim distances = PageColours.Select(Function(c) Math.Abs(CInt(c.R) - corner.R) + Math.Abs(CInt(c.G) - corner.G) + Math.Abs(CInt(c.B) - corner.B)).ToList()
        ' IndexOf takes the first smallest distance, and +1 turns the 0-based index into a page
        ' number.
        Return distances.IndexOf(distances.Min()) + 1
    End Function

    Private Sub AssertPage(ByVal page As Integer)
        ' The page box and the shown image must agree on the page.
        Assert.Equal(page.ToString(), Control(Of TextBox)("txtPageNo").Text)
        Assert.Equal(page, PageOf(Control(Of PictureBox)("TiffViewer1").Image))
    End Sub

    <Fact>
    Public Sub StartShowsPageOneAndThePageCount()
        Assert.Equal("3", Control(Of Label)("lblTotalPage").Text)
        AssertPage(1)
    End Sub

    <Fact>
    Public Sub LoadButtonShowsPageOneAndThePageCountAgain()
        ' Moving to page 3 first means a later page 1 can only come from the reload.
        Click("cmdBottom")
        ' Blanking the count proves that Button1 writes it again rather than leaving the earlier
        ' text.
        Control(Of Label)("lblTotalPage").Text = "0"
        Click("Button1")
        Assert.Equal("3", Control(Of Label)("lblTotalPage").Text)
        AssertPage(1)
    End Sub

    <Fact>
    Public Sub GoShowsTheTypedPage()
        Control(Of TextBox)("txtPageNo").Text = "2"
        Click("cmdGo")
        AssertPage(2)
    End Sub

    ''' <summary>
    ''' A number past the end lands on page 3, and 0 or non-numeric text lands on page 1.
    ''' </summary>
    <Theory>
    <InlineData("9", 3)>
    <InlineData("0", 1)>
    <InlineData("abc", 1)>
    Public Sub GoKeepsTheTypedPageInTheFile(ByVal typed As String, ByVal page As Integer)
        Control(Of TextBox)("txtPageNo").Text = typed
        Click("cmdGo")
        AssertPage(page)
    End Sub

    <Fact>
    Public Sub ArrowsPageThroughTheFile()
        Click("cmdNext")
        AssertPage(2)
        Click("cmdBottom")
        AssertPage(3)
        Click("cmdPrev")
        AssertPage(2)
        Click("cmdTop")
        AssertPage(1)
    End Sub

    <Fact>
    Public Sub ArrowsStopAtTheFirstAndLastPage()
        ' Prev from 0 stays on page 1 instead of going lower.
        Control(Of TextBox)("txtPageNo").Text = "0"
        Click("cmdPrev")
        AssertPage(1)
        Click("cmdBottom")
        Click("cmdNext")
        AssertPage(3)
        ' With non-numeric text both arrows land on page 1, so Next does not move past it.
        Control(Of TextBox)("txtPageNo").Text = "abc"
        Click("cmdPrev")
        AssertPage(1)
        Control(Of TextBox)("txtPageNo").Text = "abc"
        Click("cmdNext")
        AssertPage(1)
    End Sub

    <Theory>
    <InlineData("cmdBMP", "bmp")>
    <InlineData("cmdGIF", "gif")>
    <InlineData("cmdJPG", "jpg")>
    <InlineData("cmdPNG", "png")>
    <InlineData("cmdTIF", "tif")>
    Public Sub ExportWritesTheShownPageInItsFormat(ByVal button As String, ByVal extension As String)
        Dim target = "c:\tmpmulti." & extension
        ' Deleting first keeps a file left by an earlier run from passing the checks. File.Delete
        ' does nothing when the file is absent.
        System.IO.File.Delete(target)
        ' Exporting page 2 rather than the starting page lets the check on the written file tell
        ' which page was saved.
        Click("cmdNext")

        ' The export's message box is modal: a timer on this thread reads and closes it.
        Dim message As String = Nothing
        ' A Windows Forms timer ticks through the message loop that the modal box runs, so it
        ' fires while PerformClick is still blocked.
        Dim closer As New Timer With {.Interval = 100}
        AddHandler closer.Tick,
            Sub()
                For Each open As Form In Application.OpenForms
                    If open IsNot form Then
                        message = CStr(open.GetType().GetField("msgbox_text", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance).GetValue(open))
                        ' Stopping before Close keeps a later tick from handling another form.
                        closer.Stop()
                        open.Close()
                        Exit For
                    End If
                Next
            End Sub
        closer.Start()
        Click(button)
        closer.Dispose()

        Assert.Contains(target, message)
        Dim formats As New Dictionary(Of String, Imaging.ImageFormat) From {
            {"bmp", Imaging.ImageFormat.Bmp}, {"gif", Imaging.ImageFormat.Gif}, {"jpg", Imaging.ImageFormat.Jpeg},
            {"png", Imaging.ImageFormat.Png}, {"tif", Imaging.ImageFormat.Tiff}}
        ' Image.FromFile opens the very name that Image.Save wrote, which MONO_IOMAP would map.
        Using written = Image.FromFile(target)
            ' Comparing the Guid checks the encoding the file really has, not just its extension.
            Assert.Equal(formats(extension).Guid, written.RawFormat.Guid)
            Assert.Equal(2, PageOf(written))
        End Using
    End Sub
End Class
