' An MDI text editor shell: the parent window creates Teksverwerkerform child windows for new or
' opened text files, writes the active child's Tekstpaneel text back to disk, and passes clipboard
' commands on to that panel. Each child carries naam (its file path), nieuw (no path yet) and
' veranderd (unsaved edits), and these flags decide which commands are offered.
' Hoofdform_MdiChildActivate recomputes the Save, Save As and Select All states whenever the
' active child changes, and is also attached to each child's FormClosed event. Cut, Copy and Paste
' are recomputed each time the Edit menu is clicked, from the current selection and the clipboard.
Imports System.IO
Imports System.Drawing.Printing


Public Class Hoofdform


    Private m_ChildFormNumber As Integer = 0
    Private aantalpaginas As Integer
    Private aantalingelezenlijnen As Integer

    ''' <summary>
    ''' The form starts with every document command disabled because no child window exists yet.
    ''' This is the same set Hoofdform_MdiChildActivate disables when no child is active.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        SaveToolStripMenuItem.Enabled = False
        SaveAsToolStripMenuItem.Enabled = False
        SaveToolStripButton.Enabled = False
        CutToolStripMenuItem.Enabled = False
        CopyToolStripMenuItem.Enabled = False
        PasteToolStripMenuItem.Enabled = False
        SelectAllToolStripMenuItem.Enabled = False
    End Sub
    Private Sub ShowNewForm(ByVal sender As Object, ByVal e As EventArgs) Handles NewToolStripMenuItem.Click, _
        NewToolStripButton.Click, NewWindowToolStripMenuItem.Click
        Dim ChildForm As New Teksverwerkerform
        ChildForm.MdiParent = Me

        m_ChildFormNumber += 1
        ' nieuw = True means the child has no file path, so Hoofdform_MdiChildActivate keeps plain
        ' Save disabled and only Save As can give it a path.
        ChildForm.nieuw = True
        ' The activation handler is reused for FormClosed so the menu states are recomputed when a
        ' child closes, not only when one is activated.
        AddHandler ChildForm.FormClosed, AddressOf Hoofdform_MdiChildActivate

        ChildForm.Show()
        SaveToolStripMenuItem.Enabled = False

    End Sub

    ''' <summary>
    ''' Each opened file gets its own child window. On a read error a message is shown and that
    ''' window is disposed without being shown.
    ''' </summary>
    Private Sub OpenFile(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click, _
        OpenToolStripButton.Click
        Dim Dialogbox As New OpenFileDialog()
        Dim inhoud As String
        Dim resultaat As DialogResult
        Dim ChildForm As Teksverwerkerform
        Dialogbox.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        Dialogbox.Filter = "Text Files (*.txt)|*.txt|All Files|*.*"
        resultaat = Dialogbox.ShowDialog(Me)
        If resultaat = Windows.Forms.DialogResult.OK Then
            Dim bestand As String = Dialogbox.FileName
            Try
                ' The child is created before the file is read so that the Catch block can dispose
                ' it if reading fails, and no empty window is left open.
                ChildForm = New Teksverwerkerform
                ChildForm.MdiParent = Me
                AddHandler ChildForm.FormClosed, AddressOf Hoofdform_MdiChildActivate
                Using reader As New StreamReader(bestand)
                    inhoud = reader.ReadToEnd()
                End Using
                ChildForm.Tekstpaneel.Text = inhoud
                ChildForm.naam = bestand
                ChildForm.Show()
                ' DeselectAll runs after Show so the freshly shown text starts with no selection.
                ChildForm.Tekstpaneel.DeselectAll()
                ' veranderd is cleared only after the text has been loaded, so the loaded content
                ' counts as unchanged.
                ChildForm.veranderd = False
                ' Clearing nieuw, together with setting naam above, lets plain Save write back to
                ' this same path.
                ChildForm.nieuw = False
                SaveToolStripMenuItem.Enabled = True
                SaveToolStripButton.Enabled = True
            Catch Uitzondering As Exception
                ChildForm.Dispose()
                MessageBox.Show("Fout bij het openen van het bestand " & bestand, "Fout bij het openen", MessageBoxButtons.OK, _
                                MessageBoxIcon.Error)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Save As writes the active child's text to the chosen path and then adopts that path as naam.
    ''' It also clears nieuw, which enables plain Save for this child from then on.
    ''' </summary>
    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsToolStripMenuItem.Click
        Dim Dialogbox As New SaveFileDialog()
        Dim resultaat As DialogResult
        Dim ChildForm As Teksverwerkerform
        Dialogbox.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        Dialogbox.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
        resultaat = Dialogbox.ShowDialog(Me)
        If resultaat = Windows.Forms.DialogResult.OK Then
            Dim bestand As String = Dialogbox.FileName
            Try
                Using Writer As New StreamWriter(bestand)
                    ' The active child is read only after the StreamWriter has opened the file. If
                    ' opening fails, the child's naam and flags stay as they were.
                    ChildForm = Me.ActiveMdiChild
                    Writer.Write(ChildForm.Tekstpaneel.Text)
                End Using
                ChildForm.naam = bestand
                ChildForm.veranderd = False
                ChildForm.nieuw = False

                SaveToolStripMenuItem.Enabled = True
                SaveToolStripButton.Enabled = True
            Catch Uitzondering As Exception
                MessageBox.Show("Fout bij het openen van het bestand " & bestand, "Fout bij het openen", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Children are activated, focused and closed one at a time in MdiChildren order, and only then
    ''' does the main form close.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Activate()
            ChildForm.Focus()

            ChildForm.Close()
        Next
        Me.Close()
    End Sub

    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click
        ' Cut, Copy and Paste act on the active child's Tekstpaneel. EditMenu_Click enables them
        ' only while a child is active.
        Dim ChildForm As Teksverwerkerform = Me.ActiveMdiChild
        ChildForm.Tekstpaneel.Cut()
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        Dim ChildForm As Teksverwerkerform = Me.ActiveMdiChild
        ChildForm.Tekstpaneel.Copy()
    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        Dim ChildForm As Teksverwerkerform = Me.ActiveMdiChild
        ChildForm.Tekstpaneel.Paste()

    End Sub


    Private Sub ToolBarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBarToolStripMenuItem.Click
        ' Toolbar visibility simply mirrors the menu item's Checked state.
        ToolStrip.Visible = ToolBarToolStripMenuItem.Checked
    End Sub




    ''' <summary>
    ''' The four layout commands only rearrange the MDI child windows and do not touch their
    ''' contents.
    ''' </summary>
    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CascadeToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub TileVerticalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileVerticalToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub TileHorizontalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileHorizontalToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub ArrangeIconsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArrangeIconsToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub
    Private Sub Hoofdform_MdiChildActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MdiChildActivate
        Dim ChildForm As Teksverwerkerform
        ' With no active child, every document command is disabled, which is the same starting
        ' state the constructor sets up.
        If (Me.ActiveMdiChild Is Nothing) Then
            SaveToolStripMenuItem.Enabled = False
            SaveAsToolStripMenuItem.Enabled = False
            SaveToolStripButton.Enabled = False
            CutToolStripMenuItem.Enabled = False
            CopyToolStripMenuItem.Enabled = False
            PasteToolStripMenuItem.Enabled = False
            SelectAllToolStripMenuItem.Enabled = False
        Else
            ExitToolStripMenuItem.Enabled = True
            SaveAsToolStripMenuItem.Enabled = True

            SelectAllToolStripMenuItem.Enabled = True

            ' The cast assumes the active child is a Teksverwerkerform, which holds for every
            ' child this form creates.
            ChildForm = Me.ActiveMdiChild
            ' Example: a window from New has nieuw True, so Save stays disabled. A window from
            ' Open, or one already saved through Save As, has nieuw False, so Save is enabled.
            If ChildForm.nieuw Then
                SaveToolStripMenuItem.Enabled = False
                SaveToolStripButton.Enabled = False
            Else
                SaveToolStripMenuItem.Enabled = True
                SaveToolStripButton.Enabled = True
            End If

        End If


    End Sub

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click, SaveToolStripButton.Click
        ' Save overwrites the file at naam. It is enabled only when nieuw is False, that is, after
        ' Open or Save As has set naam.
        Dim ChildForm As Teksverwerkerform = Me.ActiveMdiChild

        Try
            Using Writer As New StreamWriter(ChildForm.naam)
                Writer.Write(ChildForm.Tekstpaneel.Text)
            End Using
            ChildForm.veranderd = False
        Catch Uitzondering As Exception
            ' On failure the message names the window caption (ChildForm.Text), not the path, and
            ' veranderd stays as it was.
            MessageBox.Show("Fout bij het openen van het bestand " & ChildForm.Text, "Fout bij het openen", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click
        Dim childForm As Teksverwerkerform = Me.ActiveMdiChild
        childForm.Tekstpaneel.SelectAll()
    End Sub

    ''' <summary>
    ''' Example: a child with "abc" selected and text on the clipboard enables all three items. With
    ''' no selection but clipboard text, only Paste is enabled. With no active child, all three are
    ''' disabled.
    ''' </summary>
    Private Sub EditMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditMenu.Click
        Dim ChildForm As Teksverwerkerform = Me.ActiveMdiChild
        ' controle textbox   
        If Not Me.ActiveMdiChild Is Nothing AndAlso ChildForm.Tekstpaneel.SelectedText <> "" Then

            CopyToolStripMenuItem.Enabled = True
            CutToolStripMenuItem.Enabled = True
            'plakken vanop het klemdbord
            If Clipboard.ContainsText Then
                PasteToolStripMenuItem.Enabled = True
            Else
                PasteToolStripMenuItem.Enabled = False
            End If
        Else

            CopyToolStripMenuItem.Enabled = False
            CutToolStripMenuItem.Enabled = False

            'plakken vanop het klemdbord
            If Not Me.ActiveMdiChild Is Nothing AndAlso Clipboard.ContainsText Then
                PasteToolStripMenuItem.Enabled = True
            Else
                PasteToolStripMenuItem.Enabled = False
            End If
        End If


    End Sub



End Class
