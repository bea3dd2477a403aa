' A text editor window for an MDI parent that tracks whether its document is new, whether it has
' unsaved edits, and its display name. Edits in the text box mark it changed. On closing, a
' changed document prompts to save, and the save is carried out by clicking the parent form's Save
' or Save As menu item. Public properties let other code update this state.
Option Strict On

Public Class Teksverwerkerform

    Private _nieuw As Boolean
    Private _veranderd As Boolean
    Private _naam As String

    Public Sub New()

        MyBase.New()

        Me.InitializeComponent()
        ' A fresh window starts unmodified and new, so closing it untouched shows no prompt.
        _veranderd = False
        _nieuw = True
        Me.Tekstpaneel.Location = New Point(0, 0)
        Me.Tekstpaneel.ScrollBars = ScrollBars.Both
        Me.Tekstpaneel.Font = New Font("Arial", 10, FontStyle.Regular)
        Me.Text = "Naamloos"
        _naam = "Naamloos"
    End Sub

    Private Sub Teksverwerkerform_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If _veranderd Then
            Dim Antwoord As DialogResult
            Antwoord = MessageBox.Show("Wenst u alvorens dit venster te sluiten " + _naam + " te bewaren?", "Waarschuwing!", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning)
            ' The window must be an MDI child of a Hoofdform, or this cast throws.
            Dim hp As Hoofdform = DirectCast(MdiParent, Hoofdform)
            ' A document that already has a file uses Save, while a new one goes through Save As.
            If Antwoord = DialogResult.Yes AndAlso Not _nieuw Then
                hp.SaveToolStripMenuItem.PerformClick()
            ElseIf Antwoord = DialogResult.Yes AndAlso _nieuw Then
                hp.SaveAsToolStripMenuItem.PerformClick()
            ElseIf Antwoord = DialogResult.No Then

            ElseIf Antwoord = DialogResult.Cancel Then
                ' Cancelling keeps the window open with its edits.
                e.Cancel = True

            End If
        End If
    End Sub

    Private Sub Teksverwerkerform_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Keeps the text box filling the whole client area.
        Me.Tekstpaneel.Size = Me.ClientSize
    End Sub

    Private Sub Tekstpaneel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tekstpaneel.TextChanged
        ' Setting the text from code also fires this event, so loaded text counts as changed until
        ' veranderd is set back to False.
        _veranderd = True
    End Sub

    Public Property nieuw() As Boolean
        Set(ByVal waarde As Boolean)
            _nieuw = waarde
        End Set
        Get
            Return _nieuw
        End Get
    End Property

    Public WriteOnly Property veranderd() As Boolean
        Set(ByVal value As Boolean)
            _veranderd = value
        End Set
    End Property

    Public Property naam() As String
        Get
            Return _naam
        End Get
        Set(ByVal value As String)
            _naam = value
            ' The window caption always shows the current name.
            Me.Text = _naam
        End Set
    End Property
End Class
