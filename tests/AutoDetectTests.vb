Imports System.IO
Imports System.Threading
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' Shows the AutoDetect form as the program does, so that its Load reads the machine details from
''' a WMI root made here, with the Chrome stand-in first on PATH writing what it opens to a file.
''' </summary>
Public Class AutoDetectTests
    Implements IDisposable

    ''' <summary>
    ''' This is the expected support URL. Spaces in the serial become %20 ("SN 0042 A" gives
    ''' "SN%200042%20A"), while spaces in the OS and product values become underscores.
    ''' </summary>
    Private Const Url As String = "https://support.example/Autodetectwritecookie.asp?IDNr=SN%200042%20A&OS=Test_OS_11_Pro&Product=Model_7_Desk"
    ''' <summary>
    ''' The path is joined with a literal backslash, not Path.Combine. The tests read and delete
    ''' exactly this string, so it must match the name the form writes.
    ''' </summary>
    Private Shared ReadOnly LogFile As String = Path.GetTempPath & "\" & "Vendor_AutoDetection_CR.log"
    ''' <summary>
    ''' These are the fixture values below after the stub trims the trailing newline and the
    ''' PRETTY_NAME quotes.
    ''' </summary>
    Private Shared ReadOnly Logged As String() = {"Product:Model 7 Desk", "Identnumber:SN 0042 A", "Operating System:Test OS 11 Pro"}
    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test gets its own random fixture folder.
    ''' </summary>
    Private ReadOnly Root As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly BrowserLog As String = Path.Combine(Root, "browser.log")
    Private Form As Form

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(Root, "sys/class/dmi/id"))
        Directory.CreateDirectory(Path.Combine(Root, "etc"))
        File.WriteAllText(Path.Combine(Root, "sys/class/dmi/id/product_name"), "Model 7 Desk" & vbLf)
        File.WriteAllText(Path.Combine(Root, "sys/class/dmi/id/product_serial"), "SN 0042 A" & vbLf)
        File.WriteAllText(Path.Combine(Root, "etc/os-release"), "NAME=Test" & vbLf & "PRETTY_NAME=""Test OS 11 Pro""" & vbLf)
        Environment.SetEnvironmentVariable("WMI_ROOT", Root)
        Environment.SetEnvironmentVariable("BROWSER_LOG", BrowserLog)
    End Sub

    Shared Sub New()
        Dim stubs = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs"))
        Environment.SetEnvironmentVariable("PATH", stubs & ":" & Environment.GetEnvironmentVariable("PATH"))
    End Sub

    ''' <summary>
    ''' xUnit calls this after every test. Deleting Root also removes browser.log, so the next
    ''' test's Opened starts with no file.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If Form IsNot Nothing Then Form.Dispose()
        File.Delete(LogFile)
        Directory.Delete(Root, True)
    End Sub

    ''' <summary>Leaves the given log (none for Nothing) and shows the form.</summary>
    Private Sub ShowForm(ByVal log As String)
        ' The delete comes first so that a log from an earlier test never counts. Passing Nothing
        ' then means no log exists.
        File.Delete(LogFile)
        If log IsNot Nothing Then File.WriteAllText(LogFile, log)
        Form = New Global.AutoDetect.AutoDetect()
        Form.Show()
    End Sub

    ''' <summary>What the browser was asked to open, waiting a little for it; "" for nothing.</summary>
    Private Function Opened() As String
        ' This polls up to 30 times at 100 ms, about 3 seconds, because the browser process writes
        ' its file on its own schedule. When nothing is opened, the full wait is spent before ""
        ' is returned.
        For i = 1 To 30
            If File.Exists(BrowserLog) Then Exit For
            Thread.Sleep(100)
        Next
        Return If(File.Exists(BrowserLog), File.ReadAllText(BrowserLog), "")
    End Function

    Private Sub AssertLoggedOpenedAndClosed()
        Assert.Equal(Logged, File.ReadAllLines(LogFile))
        Assert.Equal(Url & vbLf, Opened())
        Assert.True(Form.IsDisposed)
    End Sub

    <Fact>
    Public Sub NoLog_WritesLogOpensSupportPageAndCloses()
        ShowForm(Nothing)
        AssertLoggedOpenedAndClosed()
    End Sub

    <Theory>
    <InlineData("Product:Model 7 Desk" & vbLf & "Identnumber:SN 0042 B" & vbLf & "Operating System:Test OS 11 Pro" & vbLf)>
    <InlineData("Product:Model 7 Desk" & vbLf & "Identnumber:SN 0042 A" & vbLf)>
    Public Sub ChangedOrShortLog_IsRewrittenAndOpensPageAgain(ByVal log As String)
        ShowForm(log)
        AssertLoggedOpenedAndClosed()
    End Sub

    <Fact>
    Public Sub MatchingLog_StaysOpenShowingTheDetails()
        ' The lines are joined without a trailing line feed, and the file is compared as exact
        ' text, so any rewrite of the log fails the test.
        Dim log = String.Join(vbLf, Logged)
        ShowForm(log)
        Assert.False(Form.IsDisposed)
        ' Controls are looked up by name. A missing name gives Nothing, which fails with a
        ' NullReferenceException rather than an assertion.
        Assert.Equal({"Model 7 Desk", "SN 0042 A", "Test OS 11 Pro", "Product:", "Identnumber:", "Operating System:"},
                     {"ProductData", "IdentnumberData", "OSData", "ProductText", "IdentText", "OSText"}.Select(Function(name) Form.Controls(name).Text))
        Assert.Equal("", Opened())
        Assert.Equal(log, File.ReadAllText(LogFile))
    End Sub

    <Fact>
    Public Sub MainFrame_DrawsTheHeadlineInWhite()
        ShowForm(String.Join(vbLf, Logged))
        Dim frame = Form.Controls("MainFrame")
        Using picture As New Drawing.Bitmap(frame.Width, frame.Height)
            frame.DrawToBitmap(picture, New Drawing.Rectangle(0, 0, frame.Width, frame.Height))
            Dim white = 0
            ' The sampled rectangle is 97 by 66, or 6402 pixels. More than 50 of them must be pure
            ' white.
            For x = 24 To 120
                For y = 25 To 90
                    If picture.GetPixel(x, y).ToArgb() = Drawing.Color.White.ToArgb() Then white += 1
                Next
            Next
            Assert.True(white > 50, white & " white pixels where the headline goes")
        End Using
    End Sub
End Class
