''' <summary>
''' A one-window rich-text note editor. It formats the selection in RichTextBox1, opens and saves
''' notes as RTF files, can hide itself behind a tray icon, and switches between a light and a dark
''' theme kept in My.Settings.mode. Two form fields hold the document state: filename is the path of
''' the note's file, or the empty string when there is none, and enreg becomes True once a path is
''' known. Before the note is replaced or the form is closed, the handlers read that file into
''' RichTextBox2 and compare its plain text with the editor's to decide whether to ask first. Menu
''' items and the Ctrl+S, Ctrl+O, Ctrl+N and Ctrl+W keys repeat the same branches, so a change to
''' one path usually needs the same change in its twins.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Becomes True once the note is tied to a file, by opening it or by saving it through a
    ''' dialog. Save, Ctrl+S and save-and-quit then write straight to filename without a dialog. It
    ''' is set back to False whenever the editor is cleared for a new note.
    ''' </summary>
    Dim enreg As Boolean = False
    ''' <summary>
    ''' Path of the file the note came from or was last saved to. The empty string means the note
    ''' has no file yet, and every unsaved-changes check tests that first.
    ''' </summary>
    Dim filename As String = ""
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Six Couleurs controls are built, each given one color and a reference to RichTextBox1,
        ' and then placed in Panel1.
        Dim Noir As New Couleurs(Color.Black, RichTextBox1)
        Dim Rouge As New Couleurs(Color.Red, RichTextBox1)
        Dim Bleu As New Couleurs(Color.Blue, RichTextBox1)
        Dim Vert As New Couleurs(Color.Green, RichTextBox1)
        Dim Jaune As New Couleurs(Color.Yellow, RichTextBox1)
        Dim Blanc As New Couleurs(Color.White, RichTextBox1)
        Panel1.Controls.Add(Blanc)
        Panel1.Controls.Add(Jaune)
        Panel1.Controls.Add(Vert)
        Panel1.Controls.Add(Bleu)
        Panel1.Controls.Add(Rouge)
        Panel1.Controls.Add(Noir)
        ' Puts 12 into the size box's text as the default shown. Even if this raised
        ' SelectedIndexChanged, the selection is empty at load, so no text would be resized.
        ComboBox1.SelectedText = "12"
        ' The delays are in milliseconds: this balloon appears 400 ms after the pointer rests on
        ' the button and stays for 11 s, which leaves time to read its long text.
        Dim Tips As New ToolTip With {.AutoPopDelay = 11000, .InitialDelay = 400, .ReshowDelay = 500, .ShowAlways = True, .IsBalloon = True}
        Tips.SetToolTip(Button6, "Masque WelbeNix qui reste ouvert en arrière plan. Pour l'afficher de nouveau, il suffira de double cliquer dessus la petite icône affichée dans la barre des tâches, ou de faire un clique droit dessus pour afficher plus d'options.")
        Dim Tips2 As New ToolTip With {.InitialDelay = 400, .ReshowDelay = 500, .ShowAlways = True}
        Tips2.SetToolTip(Button8, "Aligne le texte sélectionné sur la marge de gauche.")
        Dim Tips3 As New ToolTip With {.InitialDelay = 400, .ReshowDelay = 500, .ShowAlways = True}
        Tips3.SetToolTip(Button7, "Centre le texte sélectionné sur la page.")
        Dim Tips4 As New ToolTip With {.InitialDelay = 400, .ReshowDelay = 500, .ShowAlways = True}
        Tips4.SetToolTip(Button9, "Aligne le texte sélectionné sur la marge de droite.")
        ' Lets Tab insert a tab character into the note instead of moving focus to the next
        ' control.
        RichTextBox1.AcceptsTab = True
        ' Restores the theme saved by mode. Setting CheckBox1.Checked afterwards raises
        ' CheckedChanged, which calls mode(1) a second time and repeats the same assignments.
        If My.Settings.mode = "sombre" Then
            mode(1)
            CheckBox1.Checked = True
        End If

    End Sub

    Private Sub CouleurToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CouleurToolStripMenuItem.Click
        ' Like every formatting handler here, it does nothing without a selection, so the dialog
        ' never opens for an empty one.
        If RichTextBox1.SelectionLength > 0 Then
            Using clr As New ColorDialog
                ' Starts the dialog on the selection's color, so OK without a change keeps the
                ' color as it is.
                clr.Color = RichTextBox1.SelectionColor
                If clr.ShowDialog = Windows.Forms.DialogResult.OK Then
                    RichTextBox1.SelectionColor = clr.Color
                End If
            End Using
        End If
    End Sub

    Private Sub PoliceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PoliceToolStripMenuItem.Click
        If RichTextBox1.SelectionLength > 0 Then
            Using font As New FontDialog
                ' When the selection mixes fonts, SelectionFont is Nothing, so the dialog does not
                ' start from the selection's font.
                font.Font = RichTextBox1.SelectionFont
                If font.ShowDialog = Windows.Forms.DialogResult.OK Then
                    RichTextBox1.SelectionFont = font.Font
                End If
            End Using
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If RichTextBox1.SelectionLength > 0 Then
            ' A font built with one style replaces all of the selection's styles, so Bold drops
            ' any italic or underline. Button3 passes Regular to clear them all. Family and size
            ' are kept; a selection over several fonts has no SelectionFont and takes the editor's.
            RichTextBox1.SelectionFont = New Font(If(RichTextBox1.SelectionFont, RichTextBox1.Font), FontStyle.Bold)
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If RichTextBox1.SelectionLength > 0 Then
            RichTextBox1.SelectionFont = New Font(If(RichTextBox1.SelectionFont, RichTextBox1.Font), FontStyle.Italic)
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If RichTextBox1.SelectionLength > 0 Then
            RichTextBox1.SelectionFont = New Font(If(RichTextBox1.SelectionFont, RichTextBox1.Font), FontStyle.Regular)
        End If
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If RichTextBox1.SelectionLength > 0 Then
            RichTextBox1.SelectionFont = New Font(If(RichTextBox1.SelectionFont, RichTextBox1.Font), FontStyle.Underline)
        End If
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        If RichTextBox1.SelectionLength > 0 Then
            ' Strikeout replaces the other styles as well, so striking through bold text makes it
            ' regular weight with a line through it.
            RichTextBox1.SelectionFont = New Font(If(RichTextBox1.SelectionFont, RichTextBox1.Font), FontStyle.Strikeout)
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        If RichTextBox1.SelectionLength > 0 Then
            ' The chosen list item is converted to a whole number. Typing in the box is blocked by
            ' ComboBox1_KeyPress, so only list values arrive here. Picking 14 on a 12-point bold
            ' selection gives 14-point bold.
            Dim taille As Integer = CType(ComboBox1.SelectedItem, Integer)
            ' Only the size changes. The family and style of the selection are kept, or the
            ' editor's when the selection spans several fonts.
            Dim police As Font = If(RichTextBox1.SelectionFont, RichTextBox1.Font)
            RichTextBox1.SelectionFont = New Font(police.FontFamily, taille, police.Style)
        End If
    End Sub

    Private Sub OuvrirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OuvrirToolStripMenuItem.Click
        ' An empty editor has nothing to lose, so the file dialog opens at once.
        If RichTextBox1.TextLength = 0 Then
            Using op As New OpenFileDialog With {.Filter = "Fichier rtf|*.rtf"}
                op.Multiselect = False
                If op.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' The whole file is read as text and handed to the Rtf property, which
                    ' restores the formatting. Content that is not valid RTF makes the setter
                    ' throw, and nothing here catches it.
                    RichTextBox1.Rtf = IO.File.ReadAllText(op.FileName)
                    ' Opening marks the note as tied to that path, so a later Save overwrites the
                    ' opened file without asking.
                    enreg = True
                    filename = op.FileName
                End If
            End Using
        Else
            ' The editor holds text but has no file to compare with, so the user is always asked.
            If filename = "" Then
                ' Any answer other than Yes, including closing the box, leaves the current note as
                ' it is.
                If MsgBox("Voulez-vous ouvrir une nouvelle note sans enregistrer celle ouverte ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical) = MsgBoxResult.Yes Then
                    Using op As New OpenFileDialog With {.Filter = "Fichier rtf|*.rtf"}
                        op.Multiselect = False
                        If op.ShowDialog = Windows.Forms.DialogResult.OK Then
                            RichTextBox1.Rtf = IO.File.ReadAllText(op.FileName)
                            enreg = True
                            filename = op.FileName
                        End If
                    End Using
                End If
            Else
                ' The saved file is loaded into RichTextBox2 only to compare it with the editor.
                ' Only the plain Text is compared, so a note whose formatting changed but whose
                ' characters did not counts as unchanged and is replaced without asking. A file
                ' that was moved or deleted makes ReadAllText throw here.
                RichTextBox2.Rtf = IO.File.ReadAllText(filename)
                If RichTextBox1.Text <> RichTextBox2.Text Then
                    If MsgBox("Voulez-vous ouvrir une nouvelle note sans enregistrer celle ouverte ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical) = MsgBoxResult.Yes Then
                        Using op As New OpenFileDialog With {.Filter = "Fichier rtf|*.rtf"}
                            op.Multiselect = False
                            If op.ShowDialog = Windows.Forms.DialogResult.OK Then
                                RichTextBox1.Rtf = IO.File.ReadAllText(op.FileName)
                                enreg = True
                                filename = op.FileName
                            End If
                        End Using
                    End If
                Else
                    ' The editor text matches the file, so the dialog opens without a warning.
                    Using op As New OpenFileDialog With {.Filter = "Fichier rtf|*.rtf"}
                        op.Multiselect = False
                        If op.ShowDialog = Windows.Forms.DialogResult.OK Then
                            RichTextBox1.Rtf = IO.File.ReadAllText(op.FileName)
                            enreg = True
                            filename = op.FileName
                        End If
                    End Using

                End If
            End If
        End If
    End Sub

    Private Sub EnregistrerSousToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnregistrerSousToolStripMenuItem.Click
        ' Always asks for a path, even when the note already has one. The chosen file then becomes
        ' the note's file for later saves.
        Using sv As New SaveFileDialog With {.Filter = "Fichier rtf|*.rtf"}
            If sv.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' SaveFile given only a path writes RTF, which the open handlers read back through
                ' the Rtf property.
                RichTextBox1.SaveFile(sv.FileName)
                enreg = True
                filename = sv.FileName
            End If
        End Using
    End Sub

    Private Sub EnregistrerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnregistrerToolStripMenuItem.Click
        ' With a known path the file is overwritten without asking. Otherwise this acts like Save
        ' As, and Cancel leaves enreg False.
        If enreg = True Then
            RichTextBox1.SaveFile(filename)
        Else
            Using sv As New SaveFileDialog With {.Filter = "Fichier rtf|*.rtf"}
                If sv.ShowDialog = Windows.Forms.DialogResult.OK Then
                    RichTextBox1.SaveFile(sv.FileName)
                    enreg = True
                    filename = sv.FileName
                End If
            End Using
        End If
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' Hiding keeps the form and its note alive. The tray icon is then the way back, by a
        ' double click or through its menu.
        Me.Hide()
        NotifyIcon1.Visible = True
    End Sub

    Private Sub NotifyIcon1_DoubleClick(sender As Object, e As EventArgs) Handles NotifyIcon1.DoubleClick
        ' Shows the form again and removes the tray icon, undoing Button6.
        Me.Show()
        NotifyIcon1.Visible = False
    End Sub

    Private Sub AfficherWelbeNixToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AfficherWelbeNixToolStripMenuItem.Click
        Me.Show()
        NotifyIcon1.Visible = False
    End Sub

    Private Sub NouvelleNoteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NouvelleNoteToolStripMenuItem.Click
        ' Tray-menu New note: every path that clears the editor also brings the form back and
        ' hides the icon. An empty editor stays empty, and enreg and filename keep their values.
        If RichTextBox1.TextLength = 0 Then
            RichTextBox1.Text = ""
            Me.Show()
            NotifyIcon1.Visible = False
        Else
            If filename = "" Then
                ' This box has a caption and OK and Cancel buttons, and only OK clears the note.
                ' Question plus Critical again add up to the Exclamation icon.
                If MsgBox("Une note est déjà ouverte dans WelbeNix. Souhaitez-vous en créer une nouvelle sans l'enregistrer ?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.Critical, "Voulez-vous créer une nouvelle note sans enregistrer celle ouverte ?") = MsgBoxResult.Ok Then
                    RichTextBox1.Text = ""
                    enreg = False
                    filename = ""
                    Me.Show()
                    NotifyIcon1.Visible = False
                End If
            Else
                ' The same plain-text comparison as in the open handler: a note that matches its
                ' file is cleared without asking.
                RichTextBox2.Rtf = IO.File.ReadAllText(filename)
                If RichTextBox1.Text <> RichTextBox2.Text Then
                    If MsgBox("Une note est déjà ouverte dans WelbeNix. Souhaitez-vous en créer une nouvelle sans l'enregistrer ?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.Critical, "Voulez-vous créer une nouvelle note sans enregistrer celle ouverte ?") = MsgBoxResult.Ok Then
                        RichTextBox1.Text = ""
                        enreg = False
                        filename = ""
                        Me.Show()
                        NotifyIcon1.Visible = False
                    End If
                Else
                    RichTextBox1.Text = ""
                    ' RichTextBox2 is emptied too, dropping the copy that was read for the
                    ' comparison.
                    RichTextBox2.Text = ""
                    enreg = False
                    filename = ""
                    Me.Show()
                    NotifyIcon1.Visible = False
                End If
            End If
        End If

    End Sub

    Private Sub EnregistrerLaNoteEtQuitterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnregistrerLaNoteEtQuitterToolStripMenuItem.Click
        ' With a known path the note is written and the form is disposed, which destroys the form
        ' and its controls.
        If enreg = True Then
            RichTextBox1.SaveFile(filename)
            Me.Dispose()
        Else
            Using sv As New SaveFileDialog With {.Filter = "Fichier rtf|*.rtf"}
                If sv.ShowDialog = Windows.Forms.DialogResult.OK Then
                    RichTextBox1.SaveFile(sv.FileName)
                    ' Dispose runs only after the dialog returns OK and the file is written, so
                    ' Cancel keeps the form and the note open.
                    Me.Dispose()
                End If
            End Using
        End If
    End Sub

    Private Sub EnregistrerLaNoteEtNeCréerUneNouvelleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnregistrerLaNoteEtNeCréerUneNouvelleToolStripMenuItem.Click
        ' Saves and then clears for a new note. Unlike the save handlers, it forgets the path at
        ' once, so the next Save asks for one again.
        If enreg = True Then
            RichTextBox1.SaveFile(filename)
            RichTextBox1.Text = ""
            enreg = False
            filename = ""
        Else
            Using sv As New SaveFileDialog With {.Filter = "Fichier rtf|*.rtf"}
                If sv.ShowDialog = Windows.Forms.DialogResult.OK Then
                    RichTextBox1.SaveFile(sv.FileName)
                    ' Clearing happens only after the file is written. Cancel leaves the note and
                    ' its state untouched.
                    RichTextBox1.Text = ""
                    enreg = False
                    filename = ""
                End If
            End Using
        End If
    End Sub

    Private Sub QuitterSansEnregistrerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QuitterSansEnregistrerToolStripMenuItem.Click
        ' Disposes the form with no check, whatever the note's state.
        Me.Dispose()
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        ' Checked selects the dark theme and unchecked the light one. mode stores the choice in
        ' My.Settings, and the next Form1_Load reads it back.
        If CheckBox1.Checked = True Then
            mode(1)
        Else
            mode(0)
        End If

    End Sub

    Private Sub RichTextBox1_TextChanged(sender As Object, e As EventArgs) Handles RichTextBox1.TextChanged
        ' Shows the note's length in characters. TextLength counts line breaks too, so two lines
        ' of three letters give 7.
        Label2.Text = CStr(RichTextBox1.TextLength)
    End Sub

    Private Sub RichTextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles RichTextBox1.KeyDown
        ' KeyData must equal the whole combination, so keys such as Ctrl+Shift+S match none of
        ' these branches.
        If e.KeyData = (Keys.S Or Keys.Control) Then
            If enreg = True Then
                ' Ctrl+S follows the same rule as the Save menu item.
                RichTextBox1.SaveFile(filename)
            Else
                Using sv As New SaveFileDialog With {.Filter = "Fichier rtf|*.rtf"}
                    If sv.ShowDialog = Windows.Forms.DialogResult.OK Then
                        RichTextBox1.SaveFile(sv.FileName)
                        enreg = True
                        filename = sv.FileName
                    End If
                End Using
            End If

        ElseIf e.KeyData = (Keys.O Or Keys.Control) Then
            ' Ctrl+O repeats the open menu item's branches, including the plain-text comparison
            ' with the file.
            If RichTextBox1.TextLength = 0 Then
                Using op As New OpenFileDialog With {.Filter = "Fichier rtf|*.rtf"}
                    op.Multiselect = False
                    If op.ShowDialog = Windows.Forms.DialogResult.OK Then
                        RichTextBox1.Rtf = IO.File.ReadAllText(op.FileName)
                        enreg = True
                        filename = op.FileName
                    End If
                End Using
            Else
                If filename = "" Then
                    If MsgBox("Voulez-vous ouvrir une nouvelle note sans enregistrer celle ouverte ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical) = MsgBoxResult.Yes Then
                        Using op As New OpenFileDialog With {.Filter = "Fichier rtf|*.rtf"}
                            op.Multiselect = False
                            If op.ShowDialog = Windows.Forms.DialogResult.OK Then
                                RichTextBox1.Rtf = IO.File.ReadAllText(op.FileName)
                                enreg = True
                                filename = op.FileName
                            End If
                        End Using
                    End If
                Else
                    RichTextBox2.Rtf = IO.File.ReadAllText(filename)
                    If RichTextBox1.Text <> RichTextBox2.Text Then
                        If MsgBox("Voulez-vous ouvrir une nouvelle note sans enregistrer celle ouverte ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical) = MsgBoxResult.Yes Then
                            Using op As New OpenFileDialog With {.Filter = "Fichier rtf|*.rtf"}
                                op.Multiselect = False
                                If op.ShowDialog = Windows.Forms.DialogResult.OK Then
                                    RichTextBox1.Rtf = IO.File.ReadAllText(op.FileName)
                                    enreg = True
                                    filename = op.FileName
                                End If
                            End Using
                        End If
                    Else
                        Using op As New OpenFileDialog With {.Filter = "Fichier rtf|*.rtf"}
                            op.Multiselect = False
                            If op.ShowDialog = Windows.Forms.DialogResult.OK Then
                                RichTextBox1.Rtf = IO.File.ReadAllText(op.FileName)
                                enreg = True
                                filename = op.FileName
                            End If
                        End Using
                    End If
                End If
            End If
        ElseIf e.KeyData = (Keys.N Or Keys.Control) Then
            ' Ctrl+N acts like the main-menu New note item. An empty editor is left as it is, and
            ' enreg and filename keep their values.
            If RichTextBox1.TextLength = 0 Then
                RichTextBox1.Text = ""
            Else
                If filename = "" Then
                    If MsgBox("Une note est déjà ouverte dans WelbeNix. Souhaitez-vous en créer une nouvelle sans l'enregistrer ?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.Critical, "Voulez-vous créer une nouvelle note sans enregistrer celle ouverte ?") = MsgBoxResult.Ok Then
                        RichTextBox1.Text = ""
                        ' The key came from the editor of a visible form, so Show changes nothing
                        ' on screen here.
                        Me.Show()
                        enreg = False
                        filename = ""
                    End If
                Else
                    RichTextBox2.Rtf = IO.File.ReadAllText(filename)
                    If RichTextBox1.Text <> RichTextBox2.Text Then
                        If MsgBox("Une note est déjà ouverte dans WelbeNix. Souhaitez-vous en créer une nouvelle sans l'enregistrer ?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.Critical, "Voulez-vous créer une nouvelle note sans enregistrer celle ouverte ?") = MsgBoxResult.Ok Then
                            RichTextBox1.Text = ""
                            Me.Show()
                            enreg = False
                            filename = ""
                        End If
                    Else
                        RichTextBox1.Text = ""
                        RichTextBox2.Text = ""
                        enreg = False
                        filename = ""
                    End If
                End If
            End If
        ElseIf e.KeyData = (Keys.W Or Keys.Control) Then
            ' Ctrl+W closes at once when the editor is empty or matches its file, and asks first
            ' otherwise.
            If RichTextBox1.TextLength = 0 Then
                Me.Dispose()
            Else
                If filename = "" Then
                    If MsgBox("Voulez-vous quitter sans enregistrer les modifications apportées à la note ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical) = MsgBoxResult.Yes Then
                        Me.Dispose()
                    End If
                Else
                    ' Only the plain text is compared. If the file can no longer be read,
                    ' ReadAllText throws before any prompt appears.
                    RichTextBox2.Rtf = IO.File.ReadAllText(filename)
                    If RichTextBox1.Text <> RichTextBox2.Text Then
                        If MsgBox("Voulez-vous quitter sans enregistrer les modifications apportées à la note ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical) = MsgBoxResult.Yes Then
                            Me.Dispose()
                        End If
                    Else
                        Me.Dispose()
                    End If
                End If
            End If

        End If

    End Sub

    Private Sub NouvelleNoteToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles NouvelleNoteToolStripMenuItem1.Click
        ' Main-menu New note: the same checks as the tray item and Ctrl+N, but the tray icon is
        ' left as it is.
        If RichTextBox1.TextLength = 0 Then
            RichTextBox1.Text = ""
        Else
            If filename = "" Then
                If MsgBox("Une note est déjà ouverte dans WelbeNix. Souhaitez-vous en créer une nouvelle sans l'enregistrer ?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.Critical, "Voulez-vous créer une nouvelle note sans enregistrer celle ouverte ?") = MsgBoxResult.Ok Then
                    RichTextBox1.Text = ""
                    Me.Show()
                    enreg = False
                    filename = ""
                End If
            Else
                RichTextBox2.Rtf = IO.File.ReadAllText(filename)
                If RichTextBox1.Text <> RichTextBox2.Text Then
                    If MsgBox("Une note est déjà ouverte dans WelbeNix. Souhaitez-vous en créer une nouvelle sans l'enregistrer ?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.Critical, "Voulez-vous créer une nouvelle note sans enregistrer celle ouverte ?") = MsgBoxResult.Ok Then
                        RichTextBox1.Text = ""
                        Me.Show()
                        enreg = False
                        filename = ""
                    End If
                Else
                    RichTextBox1.Text = ""
                    RichTextBox2.Text = ""
                    enreg = False
                    filename = ""
                End If
            End If
        End If

    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Passes the address to Process.Start. Neither the returned process nor a failure is
        ' handled here.
        Process.Start("https://mirefen.example")
    End Sub

    Private Sub QuitterCtrlWToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QuitterCtrlWToolStripMenuItem.Click
        ' Menu twin of Ctrl+W, with the same rules for closing.
        If RichTextBox1.TextLength = 0 Then
            Me.Dispose()
        Else
            If filename = "" Then
                If MsgBox("Voulez-vous quitter sans enregistrer les modifications apportées à la note ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical) = MsgBoxResult.Yes Then
                    Me.Dispose()
                End If
            Else
                RichTextBox2.Rtf = IO.File.ReadAllText(filename)
                If RichTextBox1.Text <> RichTextBox2.Text Then
                    If MsgBox("Voulez-vous quitter sans enregistrer les modifications apportées à la note ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical) = MsgBoxResult.Yes Then
                        Me.Dispose()
                    End If
                Else
                    Me.Dispose()
                End If
            End If
        End If
    End Sub

    Private Sub ComboBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboBox1.KeyPress
        ' Swallows every typed character, so a size can only be picked from the list and
        ' ComboBox1_SelectedIndexChanged converts only list values.
        e.Handled = True
    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        ' Read-only mode locks the editor and the formatting controls. Button6, the menus and the
        ' theme box stay enabled.
        If CheckBox2.Checked = True Then
            RichTextBox1.ReadOnly = True
            Button1.Enabled = False
            Button2.Enabled = False
            Button3.Enabled = False
            Button4.Enabled = False
            Button5.Enabled = False
            Button7.Enabled = False
            Button8.Enabled = False
            Button9.Enabled = False
            ComboBox1.Enabled = False
            ' Disabling the group box also disables every control inside it.
            GroupBox1.Enabled = False
        Else
            RichTextBox1.ReadOnly = False
            Button1.Enabled = True
            Button2.Enabled = True
            Button3.Enabled = True
            Button4.Enabled = True
            Button5.Enabled = True
            Button7.Enabled = True
            Button8.Enabled = True
            Button9.Enabled = True
            ComboBox1.Enabled = True
            GroupBox1.Enabled = True
        End If
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ' SelectionAlignment applies to whole paragraphs, so every paragraph the selection touches
        ' is centered, not only the selected characters.
        If RichTextBox1.SelectionLength > 0 Then
            RichTextBox1.SelectionAlignment = HorizontalAlignment.Center
        End If
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        If RichTextBox1.SelectionLength > 0 Then
            RichTextBox1.SelectionAlignment = HorizontalAlignment.Left
        End If
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        If RichTextBox1.SelectionLength > 0 Then
            RichTextBox1.SelectionAlignment = HorizontalAlignment.Right
        End If
    End Sub

    Public Sub mode(theme As Integer)
        ' 0 gives the light look and 1 the dark one. Any other value changes nothing, not even the
        ' saved setting. Both branches set the same controls, so a control added to one should be
        ' added to the other.
        If theme = 0 Then
            ' The light look restores the system default background rather than a fixed color.
            BackColor = Control.DefaultBackColor
            CheckBox1.ForeColor = Color.Black
            Button1.ForeColor = Color.Black
            Button2.ForeColor = Color.Black
            Button3.ForeColor = Color.Black
            Button4.ForeColor = Color.Black
            Button5.ForeColor = Color.Black
            Button6.ForeColor = Color.Black
            GroupBox1.ForeColor = Color.Black
            RichTextBox1.BackColor = Color.White
            MenuStrip1.BackColor = Control.DefaultBackColor
            MenuStrip1.ForeColor = Color.Black
            Label1.ForeColor = Color.Black
            Label2.ForeColor = Color.Black
            Label3.ForeColor = Color.Black
            CheckBox2.ForeColor = Color.Black
            ' This stored word is what Form1_Load tests. Only sombre turns the dark theme on at
            ' start.
            My.Settings.mode = "clair"
        ElseIf theme = 1 Then
            ' In the dark look, the form, the menu strip and the editor take fixed RGB colors, and
            ' the other controls get white text.
            BackColor = Color.FromArgb(44, 46, 51)
            CheckBox1.ForeColor = Color.White
            Button1.ForeColor = Color.White
            Button2.ForeColor = Color.White
            Button3.ForeColor = Color.White
            Button4.ForeColor = Color.White
            Button5.ForeColor = Color.White
            Button6.ForeColor = Color.White
            GroupBox1.ForeColor = Color.White
            MenuStrip1.BackColor = Color.FromArgb(44, 46, 51)
            MenuStrip1.ForeColor = Color.White
            RichTextBox1.BackColor = Color.FromArgb(48, 48, 48)
            Label1.ForeColor = Color.White
            Label2.ForeColor = Color.White
            Label3.ForeColor = Color.White
            CheckBox2.ForeColor = Color.White
            My.Settings.mode = "sombre"
        End If
    End Sub
End Class
