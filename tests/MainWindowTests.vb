Imports System.Reflection

''' <summary>
''' Each job through frmMain's own events. Modal dialogs are answered by a timer started before the click.
''' </summary>
Public Class MainWindowTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of this class for each test, so every test starts with its own
    ''' frmMain, and Dispose closes it afterwards.
    ''' </summary>
    Private ReadOnly main As New frmMain

    Public Sub New()
        ' Showing the form raises its Load event, so all its startup code has run before any test
        ' step.
        main.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        main.Dispose()
    End Sub

    ''' <summary>
    ''' Sets the text, then calls the protected OnKeyUp through reflection with a plain letter key,
    ''' so the text box's KeyUp handlers run as if the user had typed the code.
    ''' </summary>
    Private Sub Type(code As String)
        main.txtRPO.Text = code
        GetType(Control).GetMethod("OnKeyUp", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(main.txtRPO, {New KeyEventArgs(Keys.A)})
    End Sub

    ''' <summary>Answers the next modal forms in order, one action each; returns their captions.</summary>
    Private Function Answer(ParamArray acts() As Action(Of Form)) As List(Of String)
        ' Forms already open are recorded as seen, so only dialogs opened after this call are
        ' answered; the returned list is still empty here and fills in later as the dialogs
        ' appear.
        Dim seen = Application.OpenForms.Cast(Of Form)().ToList(), captions As New List(Of String)
        ' A Windows Forms timer ticks on the message loop, which a modal dialog keeps pumping, so
        ' the ticks keep firing while the click that opened the dialog is still blocked.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                       ' Each tick handles at most one new dialog, and the action
                                       ' is picked by arrival order; with two actions, the first
                                       ' dialog gets acts(0) and the second gets acts(1).
                                       If f.Visible AndAlso f.Modal AndAlso Not seen.Contains(f) AndAlso captions.Count < acts.Length Then
                                           seen.Add(f)
                                           captions.Add(f.Text)
                                           ' The timer stops before the last action runs, so
                                           ' nothing opened by that action can be answered by
                                           ' mistake.
                                           If captions.Count = acts.Length Then timer.Stop()
                                           acts(captions.Count - 1)(f)
                                           Return
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Return captions
    End Function

    Private Shared Function Press(text As String) As Action(Of Form)
        Return Sub(f) FindButton(f, text).PerformClick()
    End Function

    Private Shared Function FindButton(parent As Control, text As String) As Button
        For Each c As Control In parent.Controls
            ' Ampersands are removed so that a mnemonic caption such as "&OK" matches "OK"; the
            ' search goes depth-first through nested containers and returns Nothing when no button
            ' matches.
            If TypeOf c Is Button AndAlso c.Text.Replace("&", "") = text Then Return c
            Dim inner As Button = FindButton(c, text)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub StartOpensTheMainWindowAndReadsTheCodeList()
        Assert.Equal("RPO.Elnovel.org", main.Text)
        Assert.NotNull(main.Icon)
        Assert.NotNull(GetType(frmMain).GetField("m_nav", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(main))
    End Sub

    <Fact>
    Public Sub LookupPutsNewestCodeOnTopAndFlagsUnknownOnes()
        ' A partial code like "LS" is left in the box, while a full code is added to the results
        ' and the box is cleared.
        Type("LS")
        Assert.Equal("LS", main.txtRPO.Text)
        Type("LS1")
        Type("MN6")
        Assert.Equal("MN6: TRANSMISSION MAN 6 SPD" & vbCrLf & "LS1: ENGINE GAS, 8 CYL, 5.7L, SFI, ALUMINUM BLOCK" & vbCrLf, main.lblResults.Text)
        Assert.False(main.lblError.Visible)
        ' Lowercase input is treated as unknown: the error label shows, the box is cleared and the
        ' earlier results stay as they were.
        Type("ls1")
        Assert.True(main.lblError.Visible)
        Assert.Equal("", main.txtRPO.Text)
        Assert.StartsWith("MN6:", main.lblResults.Text)
    End Sub

    <Fact>
    Public Sub EasterEggShowsItsMessage()
        ' The answers are armed before the step that opens the dialog, because that step does not
        ' return until the dialog closes.
        Dim captions = Answer(Press("OK"))
        Type("EGG")
        Assert.Equal({"Easter Egg"}, captions)
    End Sub

    <Fact>
    Public Sub SearchAddsTheCheckedMatch()
        Dim listed As New List(Of String)
        Answer(Sub(f)
                   CType(f, frmSearch).txtSearch.Text = "transmission"
                   CType(f, frmSearch).btnOK.PerformClick()
               End Sub,
               Sub(f)
                   Dim list = CType(f, frmList).lstResults
                   listed.AddRange(list.Items.Cast(Of String)())
                   ' Index 1 is the second listed match, MN6, so only that line reaches the
                   ' results.
                   list.SetItemChecked(1, True)
                   CType(f, frmList).btnOK.PerformClick()
               End Sub)
        main.mnuSearch.PerformClick()
        Assert.Equal({"M30: TRANSMISSION AUTO 4 SPD, 4L60-E", "MN6: TRANSMISSION MAN 6 SPD"}, listed)
        Assert.Equal("MN6: TRANSMISSION MAN 6 SPD" & vbCrLf, main.lblResults.Text)
    End Sub

    <Fact>
    Public Sub SearchWithoutMatchOrWithoutOkChangesNothing()
        Dim captions = Answer(Sub(f)
                                  CType(f, frmSearch).txtSearch.Text = "warp drive"
                                  CType(f, frmSearch).btnOK.PerformClick()
                              End Sub, Press("OK"))
        main.mnuSearch.PerformClick()
        ' A search with no match shows a second dialog, so two captions are collected; closing the
        ' search box without OK then leaves the results empty.
        Assert.Equal(2, captions.Count)
        Answer(Sub(f) f.Close())
        main.mnuSearch.PerformClick()
        Assert.Equal("", main.lblResults.Text)
    End Sub

    <Theory>
    <InlineData(1, 1, 1)>
    <InlineData(300, 2, 300)>
    Public Sub PrintPrintsTheResultsPageByPage(lines As Integer, minPages As Integer, maxPages As Integer)
        ' 300 copies of the line are meant to overflow one page, while a single line fits on one.
        main.lblResults.Text = String.Concat(Enumerable.Repeat("LS1: ENGINE GAS, 8 CYL, 5.7L" & vbCrLf, lines))
        Dim pages As Integer, more As Boolean
        AddHandler main.pDoc.PrintPage, Sub(s, e)
                                            pages += 1
                                            more = e.HasMorePages
                                        End Sub
        Answer(Press("OK"))
        main.mnuPrint.PerformClick()
        ' The last PrintPage call must report no further pages, so this proves the printing came
        ' to an end.
        Assert.False(more)
        Assert.InRange(pages, minPages, maxPages)
    End Sub

    <Theory>
    <InlineData("Yes", "")>
    <InlineData("No", "LS1: ENGINE GAS, 8 CYL, 5.7L, SFI, ALUMINUM BLOCK" & vbCrLf)>
    Public Sub ClearResultsAsksFirst(button As String, expected As String)
        Type("LS1")
        Dim captions = Answer(Press(button))
        ' Yes empties the results, and No keeps the looked-up line.
        main.MenuItem10.PerformClick()
        Assert.Equal({"Confirm"}, captions)
        Assert.Equal(expected, main.lblResults.Text)
    End Sub

    <Fact>
    Public Sub AboutOpensAndOkClosesIt()
        Dim captions = Answer(Press("OK"))
        main.MenuItem4.PerformClick()
        Assert.Equal({"About..."}, captions)
    End Sub

    <Fact>
    Public Sub HelpElnovelOrgRunsTheLinksCode()
        ' Mono can't open a URL with Process.Start, so the attempt itself is what shows here.
        Dim ex = Record.Exception(Sub() main.MenuItem5.PerformClick())
        Assert.Contains("Process.Start", ex.StackTrace)
    End Sub

    <Fact>
    Public Sub CupHolderWithoutWinmmApologises()
        Dim captions = Answer(Press("OK"))
        main.MenuItem7.PerformClick()
        Assert.Equal({"Cup Holder Error"}, captions)
    End Sub

    <Fact>
    Public Sub ExitClosesTheProgram()
        ' Exit disposes the main form.
        main.mnuExit.PerformClick()
        Assert.True(main.IsDisposed)
    End Sub
End Class
