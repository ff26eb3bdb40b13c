' Looks up three-character codes in an XML data file and shows their text in a results label that
' grows upward, newest entry first. The data file is parsed once at load into an XPath navigator,
' which both the per-keystroke code lookup and the free-text search menu query. The search shows
' its matches in a checklist form, whose OK button adds the checked items to the same label.
' Printing copies the label text into a buffer that the page handler uses up page by page.
Option Explicit On 

Imports System.Xml.XPath
Imports System.Xml
Imports System.Runtime
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing

Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'References winmm.dll for MCI functions
    Public Declare Auto Function mciSendString Lib "Winmm.dll" (ByVal lpstrCommand As String, ByVal lpstrReturnString As String, ByVal uReturnLength As Integer, ByVal hwndCallback As IntPtr) As Integer

    ''' <summary>
    ''' Name of the file parsed as XML at form load; its content is the code table that every lookup
    ''' and search reads.
    ''' </summary>
    Const cstrXMLDoc As String = "rpo.dll"
    ''' <summary>
    ''' Set only in XMLProcess during Load, so the lookup and search handlers depend on Load having
    ''' run first.
    ''' </summary>
    Dim m_nav As XPathNavigator
    Private PrintFont As Font = New Font("Arial", 10)
    ''' <summary>
    ''' Text still waiting to be printed; pDoc_PrintPage cuts the printed part off the front of it
    ''' after each page.
    ''' </summary>
    Private StringToPrint As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#End Region

    Public Shared Sub Main()
        Application.Run(New frmMain)
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        Dim frmAbout As New frmAbout()
        frmAbout.ShowDialog(Me)
        ' A form shown with ShowDialog is hidden rather than disposed when it closes, so it is
        ' disposed here.
        frmAbout.Dispose()
    End Sub

    Private Sub mnuSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSearch.Click
        Dim frmSearch As frmSearch = New frmSearch
        ' XPath contains() is case-sensitive, so the text is upper-cased before matching.
        If (frmSearch.ShowDialog() = DialogResult.OK) Then
            ' Each quote in the input ends the XPath literal, so the text is split into concat
            ' arguments: O'NEIL becomes concat('O',"'",'NEIL',''). The trailing '' makes concat
            ' get at least two arguments even when the input has no quote.
            XPathSearch(m_nav, "//rpo[contains(text(),concat('" & Replace(UCase(frmSearch.txtSearch.Text), "'", "',""'"",'") & "',''))]")
        End If
        frmSearch.Dispose()
    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        'This sub (EVENT.) really serves very little purpose. It was a golden opportunity in which to
        'look cool by referencing API's and opening up the cdrom drive.
        Try
            ' MCI returns zero on success, so any other code is turned into an exception and
            ' handled by the Catch below.
            If mciSendString("Set CDAudio Door Open Wait", CStr(0), 0, 0) <> 0 Then Throw New ExternalException()
        Catch
            MsgBox("Sorry. You aren't cool enough to use the Elnovel Cup Holder.", MsgBoxStyle.Information, "Cup Holder Error")
        End Try
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        If MsgBox("Clear Results?", MsgBoxStyle.YesNo, "Confirm") = MsgBoxResult.Yes Then
            lblResults.Text = Nothing
        End If
    End Sub

    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        Try
            Dim pDialog As PrintDialog = New PrintDialog
            pDialog.Document = pDoc
            Dim rslt As DialogResult = pDialog.ShowDialog
            If (rslt = DialogResult.OK) Then
                ' The buffer is filled only after the user confirms the dialog, because
                ' pDoc_PrintPage reads it while Print runs.
                StringToPrint = lblResults.Text
                pDoc.Print()
            End If
        Catch ex As Exception
            MessageBox.Show("An error occurred printing the file - " & ex.Message)
        End Try
    End Sub

    Private Sub lnkElnoVel_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkElnoVel.LinkClicked, MenuItem5.Click
        System.Diagnostics.Process.Start("http://www.elnovel.example")
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        XMLProcess(cstrXMLDoc)
    End Sub

    ''' <summary>
    ''' The data is read from cstrXMLDoc whatever the argument is. With XmlResolver set to Nothing,
    ''' external references in the file are not fetched. The reader can be closed right away because
    ''' the XPathDocument keeps the parsed tree in memory.
    ''' </summary>
    Private Sub XMLProcess(ByVal sFileName As String)
        Dim reader As XmlTextReader = Nothing
        Dim docReader As XmlTextReader = New XmlTextReader(cstrXMLDoc)
        docReader.XmlResolver = Nothing
        Dim doc As XPathDocument = New XPathDocument(docReader)
        docReader.Close()
        m_nav = doc.CreateNavigator
        m_nav.MoveToRoot()
        Try
            reader = New XmlTextReader(sFileName)
        Catch e As Exception
            Console.WriteLine("Failed to read the file {0}", sFileName)
            Console.WriteLine("Exception: {0}", e.ToString())
            Return
        Finally
            If Not (reader Is Nothing) Then
                reader.Close()
            End If
        End Try
    End Sub

    Private Sub txtRPO_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRPO.KeyUp
        lblError.Visible = False
        ' The lookup runs only when the box holds exactly three characters. Typing A, B, C queries
        ' code ABC on the third key. The two special codes show their message and then go through
        ' the normal lookup as well.
        If (sender.Text.Length = 3) Then
            If sender.Text = "DSC" Then
                MsgBox("This program was authored by Sam Sample." & vbCrLf & _
                       "This is my first .NET program." & vbCrLf & _
                       "email: sam.sample@mail.example" & vbCrLf & "Bye.", MsgBoxStyle.Exclamation, "Easter Egg")
            End If
            If sender.Text = "EGG" Then
                MsgBox("Honestly. You expect to find easter eggs?" & vbCrLf, MsgBoxStyle.Exclamation, "Easter Egg")
            End If
            Dim rpo As String
            rpo = XPathQuery(m_nav, "//rpo[@code='" & sender.Text & "']")
            If Len(rpo) = 0 Then
                lblError.Visible = True
            Else
                lblResults.Text = sender.Text & ": " & rpo & vbCrLf & lblResults.Text
            End If
            ' Clearing the box means the next three keys start a new code.
            sender.Text = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Returns the string value of the first matching node. On no match or an exception it returns
    ''' Nothing, which has length zero, so the caller shows lblError.
    ''' </summary>
    Private Function XPathQuery(ByVal myXPathNavigator As XPathNavigator, ByVal xpathexpr As String) As String
        Try
            Dim returnvalue As XPathNodeIterator = myXPathNavigator.Select(xpathexpr)
            While returnvalue.MoveNext()
                XPathQuery = returnvalue.Current.Value
                Exit While
            End While
        Catch e As Exception
            Console.WriteLine("Exception: {0}", e.ToString())
        End Try
    End Function

    Private Function XPathSearch(ByVal myXPathNavigator As XPathNavigator, ByVal xpathexpr As String) As String
        Try
            Dim returnvalue As XPathNodeIterator = myXPathNavigator.Select(xpathexpr)
            Dim frmResults As New frmList()
            While returnvalue.MoveNext()
                ' Each hit is listed unchecked as "code: text". Only the items the user checks are
                ' copied to the results label in frmList.
                frmResults.lstResults.Items.Add(returnvalue.Current.GetAttribute("code", returnvalue.Current.NamespaceURI) & ": " & returnvalue.Current.Value, False)
            End While
            If frmResults.lstResults.Items.Count > 0 Then
                frmResults.ShowDialog(Me)
            Else
                MsgBox("No results found.", MsgBoxStyle.Information)
            End If
            frmResults.Dispose()
        Catch e As Exception
            Console.WriteLine("Exception: {0}", e.ToString())
        End Try
    End Function

    Private Sub pDoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pDoc.PrintPage
        Dim linesFilled, charsFit As Integer
        Dim rectNew As RectangleF = New RectangleF(e.MarginBounds.Left, e.MarginBounds.Top, e.MarginBounds.Width, e.MarginBounds.Height)
        Dim rectHead As RectangleF = New RectangleF(e.MarginBounds.Left, e.MarginBounds.Top - 40, e.MarginBounds.Width, e.MarginBounds.Height)
        Dim fmt As StringFormat = New StringFormat()
        Dim fmtHead As StringFormat = New StringFormat

        ' One line height is taken off the printable area so the last line is not clipped at the
        ' bottom margin.
        Dim sizeArea As SizeF = New SizeF(e.MarginBounds.Width, e.MarginBounds.Height - PrintFont.GetHeight(e.Graphics))

        fmt.Trimming = StringTrimming.Word
        fmtHead.Alignment = StringAlignment.Center

        Dim strHead As String = "Elnovel.org -- RPO Decoder"

        ' charsFit receives how many characters fit in sizeArea when word trimming is used.
        e.Graphics.MeasureString(StringToPrint, PrintFont, sizeArea, fmt, charsFit, linesFilled)

        Dim strOut As String = StringToPrint.Substring(0, charsFit)
        e.Graphics.DrawString(strHead, PrintFont, Brushes.LightGray, rectHead, fmtHead)
        e.Graphics.DrawString(strOut, PrintFont, Brushes.Black, rectNew, fmt)

        ' With 5000 characters of which 3000 fit, page one prints 3000, the buffer keeps the
        ' remaining 2000 and another page is requested.
        If (charsFit < StringToPrint.Length) Then
            StringToPrint = StringToPrint.Substring(charsFit)
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            ' The buffer is refilled from the label so that a later Print starts with the full
            ' text again.
            StringToPrint = Me.lblResults.Text
        End If
    End Sub
End Class
