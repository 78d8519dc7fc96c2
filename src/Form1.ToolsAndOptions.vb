' Handles the main form's toolbar, menu and option controls for an image tool. These controls
' rotate the focused picture in place, preview the configured resize, move through the image list,
' start and stop the timer-driven sorting into two subfolders, and manage saved size profiles.
' Most option handlers write their value straight to reg as it changes, so no separate save step
' exists. Each list item's Name holds the file path used by rotation, preview and opening. Size
' profiles are kept as one delimited string under Profiles: nacti_profily parses it into profil
' and rebuilds cbBasSize, and the save and delete handlers rewrite the string and call it again.
Imports System.IO
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loading mode passed to nacti; tbRefresh_Click uses Vse with an empty path.
    ''' </summary>
    Private Enum nacti_typ
        Vse
        Slozky
    End Enum


    ''' <summary>
    ''' Rotates the focused image 90° counter-clockwise and overwrites it, re-encoding it as JPEG at
    ''' quality kvalita_uprav whatever its original format. The result goes to a sibling file named
    ''' with "$" appended, and the original is replaced only after that file exists, so a save that
    ''' throws leaves the source untouched.
    ''' </summary>
    Private Sub tsRotLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsRotLeft.Click
        If lvImage.Items.Count > 0 Then

            Dim bmp As Bitmap
            Dim EncoderParms As Imaging.EncoderParameters
            Using str As New FileStream(lvImage.FocusedItem.Name, FileMode.Open)
                bmp = New Bitmap(str)
                bmp.RotateFlip(RotateFlipType.Rotate270FlipNone)

                ' Quality is the only encoder parameter; the JPEG codec is looked up by its MIME
                ' type.
                Dim ep1 As New Imaging.EncoderParameter(Imaging.Encoder.Quality, kvalita_uprav)
                Dim ici As Imaging.ImageCodecInfo = GetEncoderInfo("image/jpeg")

                EncoderParms = New Imaging.EncoderParameters(1)
                EncoderParms.Param(0) = ep1

                bmp.Save(lvImage.FocusedItem.Name & "$", ici, EncoderParms)

                ' The bitmap and then the stream are both released before the Delete and Move
                ' below, which need the original file free.
                bmp.Dispose()
            End Using

            ' Swap step: remove the original, rename the temporary file onto its name, then
            ' refresh the preview.
            If File.Exists(lvImage.FocusedItem.Name & "$") Then
                File.Delete(lvImage.FocusedItem.Name)
                File.Move(lvImage.FocusedItem.Name & "$", lvImage.FocusedItem.Name)
                SHOWimgPrev()
                ' The AfterRotating choice made with the tbAR buttons decides whether to step to
                ' the previous or next image afterwards.
                If tbARBack.Checked = True Then
                    pozZpet()
                End If
                If tbARFront.Checked = True Then
                    pozVpred()
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same sequence as tsRotLeft_Click but rotates 90° clockwise; a change to the save-and-swap
    ''' steps has to be made in both handlers.
    ''' </summary>
    Private Sub tsRotRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsRotRight.Click
        If lvImage.Items.Count > 0 Then
            Dim bmp As Bitmap
            Dim EncoderParms As Imaging.EncoderParameters
            Using str As New FileStream(lvImage.FocusedItem.Name, FileMode.Open)
                bmp = New Bitmap(str)
                bmp.RotateFlip(RotateFlipType.Rotate90FlipNone)

                Dim ep1 As New Imaging.EncoderParameter(Imaging.Encoder.Quality, kvalita_uprav)
                Dim ici As Imaging.ImageCodecInfo = GetEncoderInfo("image/jpeg")

                EncoderParms = New Imaging.EncoderParameters(1)
                EncoderParms.Param(0) = ep1

                bmp.Save(lvImage.FocusedItem.Name & "$", ici, EncoderParms)

                bmp.Dispose()
            End Using

            If File.Exists(lvImage.FocusedItem.Name & "$") Then
                File.Delete(lvImage.FocusedItem.Name)
                File.Move(lvImage.FocusedItem.Name & "$", lvImage.FocusedItem.Name)
                SHOWimgPrev()
                If tbARBack.Checked = True Then
                    pozZpet()
                End If
                If tbARFront.Checked = True Then
                    pozVpred()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Renders the current settings into a fixed preview file and shows it in frmPrev. wdt and hgt
    ''' are form fields reset to 0 first, so a blank or non-numeric box counts as 0.
    ''' </summary>
    Private Sub cmdPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrev.Click
        If lvImage.Items.Count > 0 Then
            wdt = 0
            hgt = 0
            If IsNumeric(txtDescW.Text) Then wdt = txtDescW.Text
            If IsNumeric(txtDescH.Text) Then hgt = txtDescH.Text
            ' Index 0 of cbBasSize is the original size and needs no dimensions; any other choice
            ' needs at least one positive value. Width 800 with a blank height passes (800 > 0),
            ' while two blank boxes give 0 and 0 and show the message.
            If (cbBasSize.SelectedIndex = 0) Or (cbBasSize.SelectedIndex > 0 And (wdt > 0 Or hgt > 0)) Then
                ' proved_upravu writes into CommonAppDataPath, and the same path is then handed to
                ' the preview form's PictureBox, whose LoadCompleted handler hides the label and
                ' centres the window.
                proved_upravu(lvImage.FocusedItem.Name, Path.Combine(Application.CommonAppDataPath, "$preview.jpg"), "preview")
                frmPrev.Show()
                frmPrev.PictureBox1.ImageLocation = Path.Combine(Application.CommonAppDataPath, "$preview.jpg")
            Else
                MessageBox.Show("Nejprve zadejte alespoň jeden rozměr!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Colours are stored as ARGB integers so they can be read back from reg.
    ''' </summary>
    Private Sub btnFontColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFontColor.Click
        If clr.ShowDialog() = DialogResult.OK Then
            btnFontColor.BackColor = clr.Color
            reg.SetValue("TextColor", clr.Color.ToArgb)
        End If

    End Sub

    ''' <summary>
    ''' Border width and border colour can be edited only while the border option is on.
    ''' </summary>
    Private Sub chkOkraj_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOkraj.CheckedChanged
        reg.SetValue("TypeBorder", chkOkraj.Checked)
        txtOkrajWdt.Enabled = chkOkraj.Checked
        cmdColor.Enabled = chkOkraj.Checked

    End Sub

    ''' <summary>
    ''' Toggling the date stamp enables or disables the font size, colour, format, time, alignment
    ''' and background controls together.
    ''' </summary>
    Private Sub chkCreateDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCreateDate.CheckedChanged
        reg.SetValue("TypeCreated", chkCreateDate.Checked)
        cbFontSize.Enabled = chkCreateDate.Checked
        btnFontColor.Enabled = chkCreateDate.Checked
        cbTextFormat.Enabled = chkCreateDate.Checked
        chkShowTime.Enabled = chkCreateDate.Checked
        grbAlign.Enabled = chkCreateDate.Checked
        grbPodklad.Enabled = chkCreateDate.Checked
    End Sub

    Private Sub cbTextFormat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTextFormat.SelectedIndexChanged
        reg.SetValue("TextFormat", cbTextFormat.SelectedIndex)
    End Sub

    Private Sub chkShowTime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowTime.CheckedChanged
        reg.SetValue("TextShowTime", chkShowTime.Checked)
    End Sub

    Private Sub cbFontSize_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbFontSize.SelectedIndexChanged
        reg.SetValue("TextSize", cbFontSize.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Each alignment radio stores its own name in TextAlign and marks itself yellow after
    ''' odznac_zarovnani has cleared the others.
    ''' </summary>
    Private Sub rdTextAlTL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdTextAlTL.CheckedChanged
        reg.SetValue("TextAlign", "TopLeft")
        odznac_zarovnani()
        rdTextAlTL.BackColor = Color.Yellow
    End Sub

    Private Sub rdTextAlTR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdTextAlTR.CheckedChanged
        reg.SetValue("TextAlign", "TopRight")
        odznac_zarovnani()
        rdTextAlTR.BackColor = Color.Yellow
    End Sub

    Private Sub rdTextAlBL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdTextAlBL.CheckedChanged
        reg.SetValue("TextAlign", "BottomLeft")
        odznac_zarovnani()
        rdTextAlBL.BackColor = Color.Yellow
    End Sub

    Private Sub rdTextAlBR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdTextAlBR.CheckedChanged
        reg.SetValue("TextAlign", "BottomRight")
        odznac_zarovnani()
        rdTextAlBR.BackColor = Color.Yellow
    End Sub

    ''' <summary>
    ''' Clears the highlight on all four alignment radios; the handlers call it before colouring the
    ''' chosen one, otherwise an earlier choice would stay yellow too.
    ''' </summary>
    Private Sub odznac_zarovnani()
        rdTextAlTL.BackColor = Color.Transparent
        rdTextAlTR.BackColor = Color.Transparent
        rdTextAlBL.BackColor = Color.Transparent
        rdTextAlBR.BackColor = Color.Transparent
    End Sub

    ''' <summary>
    ''' The background colour button is usable only while the background option is on.
    ''' </summary>
    Private Sub chkPodklad_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPodklad.CheckedChanged
        cmdPodkladBarva.Enabled = chkPodklad.Checked
        reg.SetValue("TextBack", chkPodklad.Checked)
    End Sub

    Private Sub cmdPodkladBarva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPodkladBarva.Click
        If clr.ShowDialog() = DialogResult.OK Then
            cmdPodkladBarva.BackColor = clr.Color
            reg.SetValue("TextBackColor", clr.Color.ToArgb)
        End If
    End Sub

    ''' <summary>
    ''' Only enables the rotation choice; unlike the other option handlers, this one writes nothing
    ''' to reg.
    ''' </summary>
    Private Sub chkSetRotate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSetRotate.CheckedChanged
        cbRotate.Enabled = chkSetRotate.Checked
    End Sub

    Private Sub cbRotate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbRotate.SelectedIndexChanged
        reg.SetValue("RotateDegree", cbRotate.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Hands the focused item's file path to Process.Start; nothing happens if no item is focused.
    ''' </summary>
    Private Sub lblInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblInfo.Click
        If lvImage.FocusedItem Is Nothing Then Exit Sub
        Dim proc As New Process
        proc.StartInfo.FileName = lvImage.FocusedItem.Name
        proc.Start()
    End Sub

    ''' <summary>
    ''' Toggles the timer-driven sort of the listed images into the "Na výšku\" and "Na šířku\"
    ''' folders under stPath.Text. The path is concatenated directly, so stPath.Text must end in a
    ''' backslash. The first click starts a run, and a click while rozraduje_se is set stops it.
    ''' </summary>
    Private Sub tbOnWdtHgt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbOnWdtHgt.Click
        If Not rozraduje_se Then
            If lvImage.Items.Count > 0 Then
                existujici_soubory.Clear() : file_overwrite = False
                ' Collects every name that already exists in either target folder, so the user is
                ' asked once for the whole batch.
                For Each l As ListViewItem In lvImage.Items
                    If File.Exists(stPath.Text & "Na výšku\" & l.Text) Or File.Exists(stPath.Text & "Na šířku\" & l.Text) Then existujici_soubory.Add(l.Text)
                Next

                If existujici_soubory.Count > 0 Then
                    Dim ans As DialogResult = MessageBox.Show(String.Format("Ve složce miniatury {1} již existuje.{0}Chcete všechny přepsat?", Environment.NewLine, sklon(existujici_soubory.Count, "soubor")), Application.ProductName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                    ' Cancel clears the list and aborts; Yes sets file_overwrite; No starts the
                    ' run with file_overwrite left False.
                    If ans = DialogResult.Cancel Then
                        existujici_soubory.Clear()
                        Exit Sub
                    ElseIf ans = DialogResult.Yes Then
                        file_overwrite = True
                    End If
                End If

                ' The flag is set before zmen_stavy so the controls reflect the running state, and
                ' imgPos is reset to 0 before the timer starts.
                rozraduje_se = True
                imgPos = 0
                zmen_stavy()
                tmr.Enabled = True
            End If
        Else
            ' Stopping clears the flag, refreshes the controls and disables tmr.
            rozraduje_se = False
            zmen_stavy()

            tmr.Enabled = False
        End If
    End Sub

    Private Sub tbRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbRefresh.Click
        nacti("", nacti_typ.Vse)
    End Sub

    Private Sub mnuProgramEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProgramEnd.Click
        Application.Exit()
    End Sub
    Private Sub mnuHelpOnline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpOnline.Click
        Dim prs As New Process
        prs.StartInfo.FileName = _program.P.www_help
        prs.Start()
    End Sub
    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click
        About.ShowDialog()
    End Sub

    Private Sub tbLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbLeft.Click
        pozZpet()
    End Sub

    ''' <summary>
    ''' Moves focus one item back and selects it. Once focus has moved, FocusedItem.Index already
    ''' refers to the new item, so the next line selects that one: with item 3 focused, focus goes
    ''' to 2 and then Items(2) is selected. At the first item nothing changes.
    ''' </summary>
    Private Sub pozZpet()
        If lvImage.Items.Count > 0 Then
            If lvImage.FocusedItem.Index > 0 Then
                lvImage.Items(lvImage.FocusedItem.Index - 1).Focused = True
                lvImage.Items(lvImage.FocusedItem.Index).Selected = True
                SHOWimgPrev()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirror of pozZpet going forward; at the last item (Index = Count - 1) nothing changes.
    ''' </summary>
    Private Sub pozVpred()
        If lvImage.Items.Count > 0 Then
            If lvImage.FocusedItem.Index < lvImage.Items.Count - 1 Then
                lvImage.Items(lvImage.FocusedItem.Index + 1).Focused = True
                lvImage.Items(lvImage.FocusedItem.Index).Selected = True
                SHOWimgPrev()
            End If
        End If
    End Sub

    Private Sub tbRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbRight.Click
        pozVpred()
    End Sub

    ''' <summary>
    ''' The three tbAR buttons act as one exclusive choice, stored as 0, 1 or 2 in AfterRotating;
    ''' the rotate handlers read the checked states, not the stored value.
    ''' </summary>
    Private Sub tbARNot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbARNot.Click
        reg.SetValue("AfterRotating", 0)
        tbARNot.Checked = True
        tbARBack.Checked = False
        tbARFront.Checked = False
    End Sub

    Private Sub tbARBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbARBack.Click
        reg.SetValue("AfterRotating", 1)
        tbARNot.Checked = False
        tbARBack.Checked = True
        tbARFront.Checked = False
    End Sub

    Private Sub tbARFront_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbARFront.Click
        reg.SetValue("AfterRotating", 2)
        tbARNot.Checked = False
        tbARBack.Checked = False
        tbARFront.Checked = True
    End Sub

    ''' <summary>
    ''' Rebuilds cbBasSize from the two fixed entries, the pole_velikosti sizes and the profile
    ''' string, and reloads profil from that string. Profiles are separated by "|" and fields by
    ''' ","; the save handler writes name, width, height, unit and quality index in that order.
    ''' </summary>
    Private Sub nacti_profily(ByVal str As String)
        ' profil is cut down to one slot rather than emptied, so profil_count, not profil.Length,
        ' tells whether any profiles exist.
        ReDim Preserve profil(0)
        profil_count = 0
        cbBasSize.Items.Clear()
        cbBasSize.Items.Add("- Původní -")
        cbBasSize.Items.Add("- Vlastní -")

        For i = 0 To pole_velikosti.GetUpperBound(0)
            ' Each row of pole_velikosti shows as width x height, plus its third column in
            ' parentheses when that is set.
            cbBasSize.Items.Add(pole_velikosti(i, 0) & " x " & pole_velikosti(i, 1) & IIf(pole_velikosti(i, 2) <> Nothing, " (" & pole_velikosti(i, 2) & ")", ""))
        Next
        ' First combo index that holds a profile: the two fixed entries plus the row count. With
        ' five rows (upper bound 4) this is 7, so profile k sits at index 7 + k.
        cb_vlastni_od = 2 + pole_velikosti.GetUpperBound(0) + 1

        If str <> Nothing Then
            Dim data_p() As String = str.Split("|"), data_s() As String

            ' "A,800,600,px,2|B,50,,%,1" gives two profiles, the second being
            ' {"B","50","","%","1"}; empty fields are kept in place.
            For i = 0 To data_p.Length - 1
                data_s = data_p(i).Split(",")
                ReDim Preserve profil(i)
                For j As Integer = 0 To data_s.Length - 1
                    ReDim Preserve profil(i)(j)
                    profil(i)(j) = data_s(j)
                Next
            Next

            For i = 0 To profil.Length - 1
                cbBasSize.Items.Add(profil(i)(0))
            Next
            profil_count = profil.Length
        End If
        ' A missing value returns the default -1, which is numeric, and the second read then
        ' yields 0; the restore is skipped only when the stored value is not numeric.
        If IsNumeric(reg.GetValue("ImageSizeType", -1)) Then
            cbBasSize.SelectedIndex = reg.GetValue("ImageSizeType", 0)
        End If
    End Sub

    Private Sub cbSizeProc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSizeProc.SelectedIndexChanged

        ' "%" mode uses a single ratio field, so the height box and its labels are hidden; "px"
        ' shows both width and height.
        Select Case cbSizeProc.Items(cbSizeProc.SelectedIndex)
            Case "%"
                lblSirka.Text = "Poměr:"
                txtDescH.Visible = False
                lblVyska.Visible = False
                lblHJ.Visible = False

            Case "px"
                lblSirka.Text = "Šířka:"
                txtDescH.Visible = True
                lblVyska.Visible = True
                lblHJ.Visible = True

        End Select
        lblWJ.Text = cbSizeProc.Items(cbSizeProc.SelectedIndex)
        reg.SetValue("Unit", cbSizeProc.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Rewrites the profile string without the selected profile and reloads. The skipped index is
    ''' SelectedIndex - cb_vlastni_od. When a non-profile entry is selected, such as index 1 with
    ''' cb_vlastni_od at 7, the offset is -6, no profile matches and the string is saved unchanged.
    ''' </summary>
    Private Sub cmdProfilDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProfilDelete.Click
        If profil_count > 0 Then
            Dim str As String = ""
            For i = 0 To profil.Length - 1
                ' The separator is added only between entries, because in VB an empty string
                ' equals Nothing.
                If i <> cbBasSize.SelectedIndex - cb_vlastni_od Then str &= IIf(str = Nothing, "", "|") & String.Join(",", profil(i))
            Next
            reg.SetValue("Profiles", str)
            ' The stored size choice may be the deleted profile, which nacti_profily could not select.
            reg.SetValue("ImageSizeType", 0)
            nacti_profily(str)

            cbBasSize.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Saves the current size settings as a profile, with cmdProfilSave.Tag choosing the mode.
    ''' "save" replaces the selected profile in place, keeping its position, and prefills its name.
    ''' "create" appends a new entry. An empty name or a cancelled prompt changes nothing, since
    ''' InputBox then returns an empty string.
    ''' </summary>
    Private Sub cmdProfilSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProfilSave.Click
        Dim name As String = "", str As String
        Dim sel As Integer = cbBasSize.SelectedIndex
        If cmdProfilSave.Tag = "save" And profil_count > 0 Then name = profil(cbBasSize.SelectedIndex - cb_vlastni_od)(0)
        str = InputBox("Zadejte jméno profilu:", "Jméno profilu", name)
        If str <> Nothing Then
            Dim st As String = ""
            If profil_count > 0 Then
                For i = 0 To profil.Length - 1
                    If cmdProfilSave.Tag = "save" And profil_count > 0 Then
                        If i <> cbBasSize.SelectedIndex - cb_vlastni_od Then
                            st &= IIf(st = Nothing, "", "|") & String.Join(",", profil(i))
                        Else
                            If st <> "" Then st &= "|"
                            ' The replacement entry uses the field order nacti_profily expects:
                            ' name, width, height, unit text, quality index.
                            st &= str & "," & txtDescW.Text & "," & txtDescH.Text & "," & cbSizeProc.Text & "," & cbQuality.SelectedIndex
                        End If
                    Else
                        st &= IIf(st = Nothing, "", "|") & String.Join(",", profil(i))
                    End If
                Next
            End If

            If cmdProfilSave.Tag = "create" Then
                If st <> "" Then st &= "|"
                st &= str & "," & txtDescW.Text & "," & txtDescH.Text & "," & cbSizeProc.Text & "," & cbQuality.SelectedIndex
            End If

            reg.SetValue("Profiles", st)
            ' After reloading, save mode reselects the same index, and create mode selects the
            ' last item, which is the appended profile.
            nacti_profily(st)
            If cmdProfilSave.Tag = "save" And profil_count > 0 Then
                cbBasSize.SelectedIndex = sel
            Else
                cbBasSize.SelectedIndex = cbBasSize.Items.Count - 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' In percent mode the width box holds a ratio and is capped at 100 when it loses focus: "150"
    ''' becomes 100, and non-numeric text is left alone.
    ''' </summary>
    Private Sub txtDescW_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescW.LostFocus
        If cbSizeProc.Items(cbSizeProc.SelectedIndex) = "%" Then
            If IsNumeric(txtDescW.Text) AndAlso txtDescW.Text > 100 Then txtDescW.Text = 100
        End If
    End Sub

    Private Sub lvImage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvImage.SelectedIndexChanged

    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub
End Class

Module Module1


    ''' <summary>
    ''' Formats a byte count with a binary unit. The loop stops only once the value is 1 or less, so
    ''' the result is multiplied back by 1024 and shown with the previous unit. For 1536 the value
    ''' goes to 1.5 and then 0.0015 (pos 2), giving "1.5 kB". 1024 reaches exactly 1 at pos 1 and
    ''' shows as "1024 B". 0 or 1 skips the loop and returns "0 B" or "1 B".
    ''' </summary>
    Public Function fsize(ByVal byts As Integer)
        Dim siz As Double = byts, pos As Integer = 0
        Dim sizes(5) As String
        sizes(0) = "B"
        sizes(1) = "kB"
        sizes(2) = "MB"
        sizes(3) = "GB"
        sizes(4) = "TB"
        While siz > 1
            siz = siz / 1024
            pos += 1
        End While
        If pos = 0 Then Return siz & " " & sizes(0)
        Return Math.Round(siz * 1024, 2) & " " & sizes(pos - 1)
    End Function

End Module
