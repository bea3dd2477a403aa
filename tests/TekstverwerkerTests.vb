Imports System.Reflection
Imports Tekstverwerker

''' <summary>
''' Each test drives a shown Hoofdform as a user does, with files in a fresh temporary folder.
''' Every modal dialog that opens is recorded by its caption and answered from the queue
''' (a file name is typed and Enter pressed, or a button picked); one that is not expected is cancelled.
''' </summary>
Public Class TekstverwerkerTests
    Implements IDisposable

    Private ReadOnly map As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly hoofd As New Hoofdform()
    Private ReadOnly antwoorden As New Queue(Of Tuple(Of String, DialogResult))
    Private ReadOnly gezien As New List(Of String)
    ''' <summary>
    ''' Each tick, which runs on the UI thread even while a modal dialog's message loop is running,
    ''' looks for a modal form; checking every 50 ms is how dialogs opened inside a blocking click
    ''' get answered.
    ''' </summary>
    Private WithEvents klok As New Timer() With {.Interval = 50}

    ''' <summary>
    ''' The folder must exist before Bestand writes into it, and the main window is shown before the
    ''' timer starts polling for dialogs.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(map)
        hoofd.Show()
        klok.Start()
    End Sub

    ''' <summary>
    ''' The timer is stopped first so that no tick answers a dialog during teardown; each child's
    ''' veranderd flag is cleared before the main window is disposed, so documents a test left
    ''' changed are disposed as unchanged.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        klok.Stop()
        For Each kind As Teksverwerkerform In hoofd.MdiChildren
            kind.veranderd = False
        Next
        hoofd.Dispose()
        Directory.Delete(map, True)
    End Sub

    ''' <summary>
    ''' Takes the most recently opened modal form, records its caption, and answers it with the next
    ''' queued entry, or with (Nothing, Cancel) when the queue is empty.
    ''' </summary>
    Private Sub klok_Tick(sender As Object, e As EventArgs) Handles klok.Tick
        Dim dialoog = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal)
        If dialoog Is Nothing Then Return
        gezien.Add(dialoog.Text)
        Dim antwoord = If(antwoorden.Count > 0, antwoorden.Dequeue(), Tuple.Create(Of String, DialogResult)(Nothing, DialogResult.Cancel))
        Dim knoppen = dialoog.Controls.OfType(Of Button)()
        ' The button is matched by the DialogResult name, so DialogResult.No picks a button
        ' captioned "No". When there is no such button it falls back to "Cancel", and failing that
        ' to the first button.
        Dim knop = If(knoppen.FirstOrDefault(Function(b) b.Text = antwoord.Item2.ToString()),
                      If(knoppen.FirstOrDefault(Function(b) b.Text = "Cancel"), knoppen.First()))
        ' Only a focused combo box counts as the name field, so in a message box there is none and
        ' any queued text is ignored.
        Dim naamveld = dialoog.Controls.OfType(Of ComboBox)().FirstOrDefault(Function(c) c.Focused)
        ' When both a name and a name field exist, the name is typed and the AcceptButton is
        ' clicked, whatever button the entry named; Antwoord(pad) on a file dialog therefore works
        ' the same as Enter.
        If antwoord.Item1 IsNot Nothing AndAlso naamveld IsNot Nothing Then
            naamveld.Text = antwoord.Item1
            knop = CType(dialoog.AcceptButton, Button)
        End If
        ' Clicked after this tick, so that a dialog the click opens is answered too.
        dialoog.BeginInvoke(New MethodInvoker(AddressOf knop.PerformClick))
    End Sub

    ''' <summary>
    ''' The default OK suits a file dialog; Antwoord(Nothing, X) suits a message box answered with
    ''' button X.
    ''' </summary>
    Private Sub Antwoord(bestand As String, Optional knop As DialogResult = DialogResult.OK)
        antwoorden.Enqueue(Tuple.Create(bestand, knop))
    End Sub

    ''' <summary>
    ''' PerformClick runs the handlers synchronously, so any modal dialog blocks here until the
    ''' timer answers it. DoEvents then lets posted clicks, activation and layout messages finish
    ''' before the test asserts.
    ''' </summary>
    Private Sub Klik(opdracht As ToolStripItem)
        opdracht.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Without inhoud no file is written and only the path comes back, which suits a Save As target
    ''' that must not exist yet.
    ''' </summary>
    Private Function Bestand(naam As String, Optional inhoud As String = Nothing) As String
        Dim pad = Path.Combine(map, naam)
        If inhoud IsNot Nothing Then File.WriteAllText(pad, inhoud)
        Return pad
    End Function

    ''' <summary>
    ''' Nothing when no child is active; the cast requires the active child to be a
    ''' Teksverwerkerform.
    ''' </summary>
    Private ReadOnly Property Actief As Teksverwerkerform
        Get
            Return CType(hoofd.ActiveMdiChild, Teksverwerkerform)
        End Get
    End Property

    ''' <summary>
    ''' The path is queued before the click because the open dialog appears while the click is still
    ''' running.
    ''' </summary>
    Private Function Open(pad As String) As Teksverwerkerform
        Antwoord(pad)
        Klik(hoofd.OpenToolStripMenuItem)
        Return Actief
    End Function

    ''' <summary>
    ''' The text is set directly on the panel after the window opens; the close tests expect a
    ''' document filled this way to ask before closing.
    ''' </summary>
    Private Function Nieuw(tekst As String) As Teksverwerkerform
        Klik(hoofd.NewToolStripMenuItem)
        Actief.Tekstpaneel.Text = tekst
        Return Actief
    End Function

    <Fact>
    Public Sub Start_OpensMainWindowWithMenusToolbarAndDocumentCommandsDisabled()
        ' Reflection calls the non-public OnCreateMainForm and reads MainForm, so the window is
        ' built as the program builds it at start, without running the application loop; it is a
        ' separate window from hoofd, hence the Finally.
        Dim app = Global.Tekstverwerker.My.MyProject.Application
        app.GetType().GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, Nothing)
        Dim venster = CType(app.GetType().GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(app), Hoofdform)
        venster.Show()
        Try
            Assert.Equal("Tekstverwerker", venster.Text)
            Assert.True(venster.IsMdiContainer)
            Assert.Equal({"&Bestand", "Be&werken", "Beel&d", "&Venster"}, venster.MenuStrip.Items.Cast(Of ToolStripItem).Select(Function(i) i.Text))
            Assert.True(venster.ToolStrip.Visible)
            Assert.Equal({"New", "Open", "Save"}, venster.ToolStrip.Items.OfType(Of ToolStripButton).Select(Function(i) i.Text))
            Assert.All({venster.SaveToolStripMenuItem, venster.SaveAsToolStripMenuItem, venster.CutToolStripMenuItem, venster.CopyToolStripMenuItem,
                        venster.PasteToolStripMenuItem, venster.SelectAllToolStripMenuItem}, Sub(i) Assert.False(i.Enabled))
        Finally
            venster.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub NewDocument_EachCommandOpensEmptyNaamloosWindow()
        ' Each command adds its own window, so three clicks leave three children.
        For Each opdracht As ToolStripItem In {hoofd.NewToolStripMenuItem, hoofd.NewToolStripButton, hoofd.NewWindowToolStripMenuItem}
            Klik(opdracht)
            Assert.Equal("Naamloos", Actief.Text)
            Assert.Equal("", Actief.Tekstpaneel.Text)
            ' An untitled document has no path to save to, so only Save As is enabled.
            Assert.False(hoofd.SaveToolStripMenuItem.Enabled)
            Assert.True(hoofd.SaveAsToolStripMenuItem.Enabled)
        Next
        Assert.Equal(3, hoofd.MdiChildren.Length)
    End Sub

    <Fact>
    Public Sub Open_MenuAndToolbarShowFileTextInWindowTitledWithPath()
        Dim pad = Bestand("brief.txt", "Beste lezer," & vbCrLf & "tot ziens.")
        ' The same file is opened twice and two windows result, so opening a file that is already
        ' open adds another window.
        For Each opdracht As ToolStripItem In {hoofd.OpenToolStripMenuItem, hoofd.OpenToolStripButton}
            Antwoord(pad)
            Klik(opdracht)
            Assert.Equal(pad, Actief.Text)
            Assert.Equal("Beste lezer," & vbCrLf & "tot ziens.", Actief.Tekstpaneel.Text)
            Assert.True(hoofd.SaveToolStripMenuItem.Enabled)
        Next
        Assert.Equal(2, hoofd.MdiChildren.Length)
    End Sub

    <Fact>
    Public Sub SaveAs_WritesTextAndNamesWindow()
        ' No content is given, so the file does not exist until Save As creates it.
        Dim pad = Bestand("nieuw.txt")
        Nieuw("eerste versie")
        Antwoord(pad)
        Klik(hoofd.SaveAsToolStripMenuItem)
        Assert.Equal("eerste versie", File.ReadAllText(pad))
        Assert.Equal(pad, Actief.Text)
        Assert.True(hoofd.SaveToolStripMenuItem.Enabled)
    End Sub

    <Fact>
    Public Sub Save_MenuAndToolbarOverwriteTheFile()
        Dim pad = Bestand("brief.txt", "oud")
        Dim document = Open(pad)
        document.Tekstpaneel.Text = "nieuw"
        Klik(hoofd.SaveToolStripMenuItem)
        Assert.Equal("nieuw", File.ReadAllText(pad))
        document.Tekstpaneel.Text = "nog nieuwer"
        Klik(hoofd.SaveToolStripButton)
        Assert.Equal("nog nieuwer", File.ReadAllText(pad))
        ' Only the open dialog was seen, so saving a named document writes without showing any
        ' dialog.
        Assert.Empty(gezien.Skip(1))
    End Sub

    <Fact>
    Public Sub Close_ChangedDocumentAsksAndYesSavesNoDiscards()
        Dim pad = Bestand("brief.txt", "oud")
        Open(pad).Tekstpaneel.Text = "bewaard"
        ' Yes on a named document saves without a file dialog, whereas the untitled one below
        ' needs a second answer for the Save As name, queued after the Yes.
        Antwoord(Nothing, DialogResult.Yes)
        Actief.Close()
        Assert.Equal("bewaard", File.ReadAllText(pad))

        Dim nieuwPad = Bestand("nieuw.txt")
        Nieuw("naamloos bewaard")
        Antwoord(Nothing, DialogResult.Yes)
        Antwoord(nieuwPad)
        Actief.Close()
        Assert.Equal("naamloos bewaard", File.ReadAllText(nieuwPad))

        Open(pad).Tekstpaneel.Text = "weggegooid"
        Antwoord(Nothing, DialogResult.No)
        Actief.Close()
        Assert.Equal("bewaard", File.ReadAllText(pad))
        ' One warning for each of the three changed documents that was closed.
        Assert.Equal(3, gezien.Where(Function(t) t = "Waarschuwing!").Count())

        ' An unchanged document closes without a warning, so the count stays at 3.
        Open(pad).Close()
        Assert.Empty(hoofd.MdiChildren)
        Assert.Equal(3, gezien.Where(Function(t) t = "Waarschuwing!").Count())
    End Sub

    <Fact>
    Public Sub ErrorPaths_ShowMessageAndLeaveWindowsAsTheyWere()
        Dim pad = Bestand("slot.txt", "oud")
        ' FileShare.None locks the file, so reading it fails; the second answer confirms the error
        ' box.
        Using slot As New FileStream(pad, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
            Antwoord(pad)
            Antwoord(Nothing)
            Klik(hoofd.OpenToolStripMenuItem)
            Assert.Equal("Fout bij het openen", gezien.Last())
            ' The failed open may leave a child behind, but it must not be visible.
            Assert.Empty(hoofd.MdiChildren.Where(Function(f) f.Visible))
        End Using

        Dim document = Open(pad)
        document.Tekstpaneel.Text = "nieuw"
        ' Save on the locked file shows only the error box and no file dialog.
        Using slot As New FileStream(pad, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
            gezien.Clear()
            Antwoord(Nothing)
            Klik(hoofd.SaveToolStripMenuItem)
            Assert.Equal({"Fout bij het openen"}, gezien)

            Nieuw("tekst")
            gezien.Clear()
            ' Answers are queued in the order their dialogs are expected: the file name first,
            ' then confirmations. Afterwards the window must keep the title Naamloos because the
            ' save failed.
            Antwoord(pad)
            Antwoord(Nothing)
            Antwoord(Nothing)
            Klik(hoofd.SaveAsToolStripMenuItem)
            Assert.Equal("Fout bij het openen", gezien.Last())
            Assert.Equal("Naamloos", Actief.Text)
        End Using

        ' A full disk: a short text is written out only when the file is closed, and that fails.
        File.Delete(pad)
        Process.Start("ln", "-s /dev/full " & pad).WaitForExit()
        document.Activate()
        Antwoord(Nothing)
        Klik(hoofd.SaveToolStripMenuItem)
        Assert.Equal("Fout bij het openen", gezien.Last())

        ' Cancel at the warning keeps the changed document open, leaving it and the "tekst" window
        ' visible.
        Antwoord(Nothing, DialogResult.Cancel)
        document.Close()
        Assert.Equal("Waarschuwing!", gezien.Last())
        Assert.Equal(2, hoofd.MdiChildren.Count(Function(f) f.Visible))
    End Sub

    <Fact>
    Public Sub Exit_ClosesEveryDocumentAskingForChangedOnesThenMainWindow()
        Dim pad = Bestand("brief.txt", "oud")
        Dim nieuwPad = Bestand("nieuw.txt")
        ' Three windows: a changed named file, a changed untitled text, and an unchanged second
        ' copy of the file that raises no warning.
        Open(pad).Tekstpaneel.Text = "bewaard"
        Nieuw("naamloos bewaard")
        Open(pad)
        ' Two Yes answers for the two warnings, then the name for the untitled document's Save As.
        Antwoord(Nothing, DialogResult.Yes)
        Antwoord(Nothing, DialogResult.Yes)
        Antwoord(nieuwPad)
        Klik(hoofd.ExitToolStripMenuItem)
        Assert.Equal("bewaard", File.ReadAllText(pad))
        Assert.Equal("naamloos bewaard", File.ReadAllText(nieuwPad))
        Assert.Equal(2, gezien.Where(Function(t) t = "Waarschuwing!").Count())
        Assert.Empty(hoofd.MdiChildren)
        Assert.False(hoofd.Visible)
    End Sub

    <Fact>
    Public Sub Edit_CommandsActOnTextAndFollowSelectionAndClipboard()
        ' With no document open, Paste stays disabled even though the clipboard holds text.
        Clipboard.SetText("klembord")
        Klik(hoofd.EditMenu)
        Assert.False(hoofd.PasteToolStripMenuItem.Enabled)

        Dim paneel = Nieuw("alfa beta").Tekstpaneel
        ' The clipboard is emptied so Paste is disabled until Cut fills it; the Edit menu is
        ' clicked before each check because its state is read when the menu opens.
        Clipboard.Clear()
        paneel.Select(0, 5)
        Klik(hoofd.EditMenu)
        Assert.Equal({True, True, False}, {hoofd.CutToolStripMenuItem.Enabled, hoofd.CopyToolStripMenuItem.Enabled, hoofd.PasteToolStripMenuItem.Enabled})
        ' Select(0, 5) covers "alfa ", so Cut leaves "beta" and puts "alfa " on the clipboard.
        Klik(hoofd.CutToolStripMenuItem)
        Assert.Equal("beta", paneel.Text)
        ' With the caret at 4, the end of "beta", and nothing selected, only Paste applies;
        ' pasting appends "alfa ", giving "betaalfa ".
        paneel.Select(4, 0)
        Klik(hoofd.EditMenu)
        Assert.Equal({False, False, True}, {hoofd.CutToolStripMenuItem.Enabled, hoofd.CopyToolStripMenuItem.Enabled, hoofd.PasteToolStripMenuItem.Enabled})
        Klik(hoofd.PasteToolStripMenuItem)
        Assert.Equal("betaalfa ", paneel.Text)
        paneel.Select(0, 4)
        Klik(hoofd.EditMenu)
        Klik(hoofd.CopyToolStripMenuItem)
        Assert.Equal("beta", Clipboard.GetText())
        Klik(hoofd.SelectAllToolStripMenuItem)
        Assert.Equal("betaalfa ", paneel.SelectedText)
    End Sub

    <Fact>
    Public Sub Toolbar_ViewToolbarHidesAndShowsIt()
        Klik(hoofd.ToolBarToolStripMenuItem)
        Assert.False(hoofd.ToolStrip.Visible)
        Klik(hoofd.ToolBarToolStripMenuItem)
        Assert.True(hoofd.ToolStrip.Visible)
    End Sub

    <Fact>
    Public Sub Windows_LayoutCommandsArrangeDocumentsAndMenuListsThem()
        Dim een = Nieuw("een")
        Dim twee = Open(Bestand("twee.txt", "twee"))
        Klik(hoofd.TileVerticalToolStripMenuItem)
        ' Vertical tiling places windows side by side, so their tops match and their lefts differ;
        ' horizontal tiling is the reverse.
        Assert.Equal(een.Top, twee.Top)
        Assert.NotEqual(een.Left, twee.Left)
        Klik(hoofd.TileHorizontalToolStripMenuItem)
        Assert.Equal(een.Left, twee.Left)
        Assert.NotEqual(een.Top, twee.Top)
        Klik(hoofd.CascadeToolStripMenuItem)
        Assert.NotEqual(een.Left, twee.Left)
        Assert.NotEqual(een.Top, twee.Top)
        een.WindowState = FormWindowState.Minimized
        twee.WindowState = FormWindowState.Minimized
        ' Moving the second icon away makes Arrange Icons bring both back to the same row.
        twee.Location = New Point(0, 80)
        Klik(hoofd.ArrangeIconsToolStripMenuItem)
        Assert.Equal(een.PointToScreen(Point.Empty).Y, twee.PointToScreen(Point.Empty).Y)
        hoofd.WindowsMenu.ShowDropDown()
        Application.DoEvents()
        ' Text before the first space is dropped, so only the window title is compared.
        Dim titels = hoofd.WindowsMenu.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text.Substring(i.Text.IndexOf(" ") + 1)).ToList()
        hoofd.WindowsMenu.HideDropDown()
        Assert.Contains(twee.Text, titels)
    End Sub

    <Fact>
    Public Sub MenuState_FollowsActiveDocumentAndClosing()
        Dim opgeslagen = Open(Bestand("brief.txt", "tekst"))
        Dim naamloos = Nieuw("")
        ' The untitled document is active, so Save is off; activating the named one turns it on.
        Assert.False(hoofd.SaveToolStripMenuItem.Enabled)
        opgeslagen.Activate()
        Assert.True(hoofd.SaveToolStripMenuItem.Enabled)
        naamloos.Activate()
        naamloos.Close()
        Assert.Same(opgeslagen, Actief)
        Assert.Equal({True, True, True}, {hoofd.SaveToolStripMenuItem.Enabled, hoofd.SaveToolStripButton.Enabled, hoofd.SaveAsToolStripMenuItem.Enabled})
        ' Once the last document closes, every document command is disabled.
        opgeslagen.Close()
        Assert.All({hoofd.SaveToolStripMenuItem, hoofd.SaveToolStripButton, hoofd.SaveAsToolStripMenuItem, hoofd.CutToolStripMenuItem,
                    hoofd.CopyToolStripMenuItem, hoofd.PasteToolStripMenuItem, hoofd.SelectAllToolStripMenuItem}, Sub(i) Assert.False(i.Enabled))
    End Sub

    <Fact>
    Public Sub Resize_TextAreaFillsWindow()
        Dim document = Nieuw("tekst")
        ' After a resize to 420 by 310, the text panel must fill the whole client area from its
        ' origin.
        document.Size = New Size(420, 310)
        Assert.Equal(document.ClientSize, document.Tekstpaneel.Size)
        Assert.Equal(Point.Empty, document.Tekstpaneel.Location)
    End Sub
End Class
