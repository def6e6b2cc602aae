' Reads the machine's serial number, product name and OS caption through WMI, shows them on the
' form, and compares them with a three-line log in the temp folder. On load, getName runs with a
' fixed page name and browser code. When the log is missing or differs, it rewrites the log, opens
' the support page with the three values as query parameters, and closes the form. The image click
' handlers reuse the same fields, which getName fills, to open cross-link pages.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Management
Public Class AutoDetect
    ''' <summary>
    ''' Filled by getName from WMI and read again by every click handler when it builds its query
    ''' string.
    ''' </summary>
    Private Identnumber As String
    Private Product As String
    Private OS As String
    '--------------------------
    Private InputIdentnumber As String
    Private InputProduct As String
    Private InputOS As String

    Private Declare Ansi Function InternetConnect Lib "wininet.dll" Alias "InternetConnectA" (ByVal hInternetSession As Long, ByVal lpszServerName As String, ByVal nServerPort As Integer, ByVal lpszUsername As String, ByVal lpszPassword As String, ByVal dwService As Long, ByVal dwFlags As Long, ByVal dwContext As Long) As Long

    ''' <summary>
    ''' Passes "CR", so Chrome is tried first, and the log file is the one named with that code.
    ''' </summary>
    Private Sub IdentCheck_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call getName("Autodetectwritecookie.asp", "CR")
    End Sub
    Private Sub Logo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Logo.Click
        Call Process.Start("https://support.example/")
    End Sub
    ''' <summary>
    ''' Both words use one font that the Using block disposes after drawing.
    ''' </summary>
    Private Sub MainFrame_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MainFrame.Paint
        Dim g = e.Graphics
        Using headline As New Font("Arial", 18)
            g.DrawString("Product", headline, Brushes.White, 24, 25)
            g.DrawString("Support", headline, Brushes.White, 24, 60)
        End Using
    End Sub
    ''' <summary>
    ''' Webfile is the page appended to the site root; Browser picks the launcher and also names the
    ''' log, so each browser code keeps its own log.
    ''' </summary>
    Private Sub getName(ByVal Webfile As String, ByVal Browser As String)
        Identnumber = ""
        Product = ""
        OS = ""
        Dim LogChanged As Integer
        Dim Datei As String
        Dim Zeile As String
        Using searcher As New Management.ManagementObjectSearcher(
                              "root\CIMV2", "SELECT IdentifyingNumber,Name FROM Win32_ComputerSystemProduct")

            ' If WMI returns several rows, the last one wins; if it returns none, the field stays
            ' empty.
            For Each queryObj As ManagementObject In searcher.Get()
                Identnumber = queryObj("IdentifyingNumber").ToString()
                Product = queryObj("Name").ToString()
                queryObj.Dispose()
            Next
        End Using
        Using searcher2 As New Management.ManagementObjectSearcher(
                              "root\CIMV2", "SELECT Caption FROM Win32_OperatingSystem")
            For Each queryObj2 As ManagementObject In searcher2.Get()
                OS = queryObj2("Caption").ToString()
                queryObj2.Dispose()
            Next
        End Using
        IdentnumberData.Text = Identnumber
        ProductData.Text = Product
        OSData.Text = OS
        IdentText.Text = "Identnumber:"
        ProductText.Text = "Product:"
        OSText.Text = "Operating System:"
        ' For "CR" the name ends in "Vendor_AutoDetection_CR.log".
        Datei = System.IO.Path.GetTempPath & "\" & "Vendor_AutoDetection" & "_" & Browser & ".log"
        LogChanged = 0
        Zeile = ""
        InputProduct = ""
        InputIdentnumber = ""
        InputOS = ""
        ' Lines are read in the order written below: Product, Identnumber, Operating System. Past
        ' the end of the file, ReadLine gives Nothing, InStr returns 0, and the field stays empty.
        If System.IO.File.Exists(Datei) Then
            Using sr As StreamReader = New StreamReader(Datei)
                Zeile = sr.ReadLine
                If (InStr(Zeile, "Product")) > 0 Then
                    InputProduct = Zeile
                End If

                Zeile = sr.ReadLine
                If (InStr(Zeile, "Identnumber")) > 0 Then
                    InputIdentnumber = Zeile
                End If

                Zeile = sr.ReadLine
                If (InStr(Zeile, "Operating System")) > 0 Then
                    InputOS = Zeile
                End If

            End Using
            '****************************************
            If InputProduct.Trim().Replace(" ", "") <> "Product:" & Product.Trim().Replace(" ", "") Then LogChanged = 1
            ' Any mismatch on the three lines sets LogChanged to 1, which rewrites the log and opens
            ' the page again. A fully matching log opens nothing.
            If InputIdentnumber.Trim().Replace(" ", "") <> "Identnumber:" & Identnumber.Trim().Replace(" ", "") Then LogChanged = 1
            ' Spaces are removed on both sides, so the stored label "Operating System:" becomes
            ' "OperatingSystem:". For example, "Operating System:Windows 10 Pro" compares as
            ' "OperatingSystem:Windows10Pro".
            If InputOS.Trim().Replace(" ", "") <> "OperatingSystem:" & OS.Trim().Replace(" ", "") Then LogChanged = 1

        End If
        'fullfilling Webpage
        '***********************************************
        If System.IO.File.Exists(Datei) = False Or LogChanged = 1 Then
            '***********************************************
            Using sw As StreamWriter = New StreamWriter(Datei)
                sw.WriteLine("Product:" & Product)
                sw.WriteLine("Identnumber:" & Identnumber)
                sw.WriteLine("Operating System:" & OS)
            End Using
            ' Underscores are substituted only after the log has been written with the original
            ' spaces. The fields keep the underscored form, so later clicks send it too.
            OS = OS.Trim().Replace(" ", "_")
            Product = Product.Trim().Replace(" ", "_")
            Dim strURL = "https://support.example/" & Webfile & "?IDNr=" & Uri.EscapeDataString(Identnumber) & "&OS=" & Uri.EscapeDataString(OS) & "&Product=" & Uri.EscapeDataString(Product)
            ' Starting a named executable that cannot be found throws. The catch then opens the
            ' URL with the shell's default handler. EDGE uses a protocol prefix instead of an
            ' executable, and an unknown code starts nothing.
            Try
                If Browser = "FF" Then
                    Process.Start("firefox", strURL)
                ElseIf Browser = "IE" Then
                    Process.Start("iexplore", strURL)
                ElseIf Browser = "CR" Then
                    Process.Start("chrome", strURL)
                ElseIf Browser = "EDGE" Then
                    Process.Start("microsoft-edge:" & strURL)
                ElseIf Browser = "SA" Then
                    Process.Start("safari", strURL)
                ElseIf Browser = "OP" Then
                    Process.Start("opera", strURL)
                ElseIf Browser = "NN" Then
                    Process.Start("navigator", strURL)
                End If
            Catch ex As Exception
                Process.Start(strURL)
            End Try
            ' From Load the code is always "CR", so the form closes whenever a page was opened.
            If Browser <> "" Then
                Me.Close()
            End If

        End If
    End Sub
    ''' <summary>
    ''' The download link sends the three values with no Action parameter; the handlers below differ
    ''' only in the Action value.
    ''' </summary>
    Private Sub DownloadImage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DownloadImage.Click
        Call Process.Start("https://support.example/crosslink.asp?IDNr=" & Uri.EscapeDataString(Identnumber) & "&OS=" & Uri.EscapeDataString(OS) & "&Product=" & Uri.EscapeDataString(Product))
    End Sub

    ''' <summary>
    ''' Adds Action=Contact to the same query.
    ''' </summary>
    Private Sub ContactImage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContactImage.Click
        Call Process.Start("https://support.example/crosslink.asp?IDNr=" & Uri.EscapeDataString(Identnumber) & "&OS=" & Uri.EscapeDataString(OS) & "&Product=" & Uri.EscapeDataString(Product) & "&Action=Contact")
    End Sub

    ''' <summary>
    ''' Adds Action=Product.
    ''' </summary>
    Private Sub ProductImage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProductImage.Click
        Call Process.Start("https://support.example/crosslink.asp?IDNr=" & Uri.EscapeDataString(Identnumber) & "&OS=" & Uri.EscapeDataString(OS) & "&Product=" & Uri.EscapeDataString(Product) & "&Action=Product")
    End Sub

    ''' <summary>
    ''' Adds Action=Community.
    ''' </summary>
    Private Sub CommunityImage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommunityImage.Click
        Call Process.Start("https://support.example/crosslink.asp?IDNr=" & Uri.EscapeDataString(Identnumber) & "&OS=" & Uri.EscapeDataString(OS) & "&Product=" & Uri.EscapeDataString(Product) & "&Action=Community")
    End Sub

    ''' <summary>
    ''' Adds Action=Warranty; like the others, it sends whatever getName last left in the fields.
    ''' </summary>
    Private Sub WarrantyImage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles WarrantyImage.Click
        Call Process.Start("https://support.example/crosslink.asp?IDNr=" & Uri.EscapeDataString(Identnumber) & "&OS=" & Uri.EscapeDataString(OS) & "&Product=" & Uri.EscapeDataString(Product) & "&Action=Warranty")
    End Sub

End Class
