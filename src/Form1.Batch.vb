' Runs the form's batch work on a folder of images: resizing with optional rotation, border and
' date stamp into a "miniatury" subfolder, and sorting files into landscape and portrait
' subfolders. cmdPlay_Click checks the entered size, records which outputs already exist, asks
' whether to overwrite them, then sets zmensuje_se and starts tmr. Each tmr_Tick handles only the
' item at imgPos, so the work advances one image per tick while the form stays responsive.
' zmen_stavy switches the controls between running and idle and has to be called after either
' running flag changes. proved_upravu sizes pictures through upravit_velikost, which SHOWimgPrev
' also uses for its 200x150 preview, and settings go to and come back from reg.
Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a Czech count phrase for "složka" or "soubor", choosing the word form by number: 0
    ''' gives a fixed "none" phrase, 1 the singular, 2 to 4 one plural form and 5 or more another,
    ''' so 3 gives "3 soubory" and 7 gives "7 souborů". Any other word returns an empty string.
    ''' </summary>
    Private Function sklon(ByVal num As UInt16, ByVal slovo As String)
        Dim vystup As String = ""
        If slovo = "složka" Then
            Select Case num
                Case 0
                    vystup = "Žádné složky"
                Case 1
                    vystup = num.ToString & " složka"
                Case 2, 3, 4
                    vystup = num.ToString & " složky"
                Case Else
                    vystup = num.ToString & " složek"
            End Select
        End If
        If slovo = "soubor" Then
            Select Case num
                Case 0
                    vystup = "Žádné soubory"
                Case 1
                    vystup = num.ToString & " soubor"
                Case 2, 3, 4
                    vystup = num.ToString & " soubory"
                Case Else
                    vystup = num.ToString & " souborů"
            End Select
        End If
        Return vystup
    End Function
    ''' <summary>
    ''' Fits an image into a box and returns two values that the caller reads as {width, height},
    ''' element 0 becoming the new bitmap's width. In the landscape branch newH holds the box width
    ''' and newW the derived side, so 4000x3000 into 800x600 gives pomer 1.333, newH 800, newW 600
    ''' and a result of {800, 600}.
    ''' </summary>
    Private Function upravit_velikost(ByVal imgW As Integer, ByVal imgH As Integer, ByVal maxW As Integer, ByVal maxH As Integer, ByVal resH As Single, ByVal resW As Single, ByVal zvetsit As Boolean)
        Dim pomer As Double = 0
        Dim newW As Double
        Dim newH As Double = 0
        newW = 0

        ' Landscape: the long side becomes maxW when the image is wider than maxW or zvetsit is
        ' True, otherwise it stays imgW, and the short side follows from the ratio.
        If imgW > imgH Then
            pomer = imgW / imgH
            If imgW > maxW Then
                newH = maxW : newW = maxW / pomer
            ElseIf zvetsit Then
                newH = maxW : newW = maxW / pomer
            Else
                newH = imgW : newW = imgW / pomer
            End If
        ElseIf imgW = imgH Then
            pomer = 1
            If imgW > maxW Or imgW > maxH Then
                If maxW > maxH Then
                    newH = maxH : newW = maxH / pomer
                Else
                    newH = maxW : newW = maxW / pomer
                End If

            ElseIf zvetsit Then
                newH = maxW : newW = maxW / pomer
            Else
                newH = imgW : newW = imgH / pomer
            End If
        Else
            pomer = imgH / imgW
            If imgH > maxH Then
                newW = maxH : newH = maxH / pomer
            ElseIf zvetsit Then
                newW = maxH : newH = maxH / pomer
            Else
                newW = imgH : newH = imgH / pomer
            End If
        End If
        ' A zero limit means "derive this side": the one given limit sets its side and the other
        ' follows from the ratio, overriding the branches above. With 4000x3000, maxW 0 and maxH
        ' 600: newW 600, newH 600 * 1.333 = 800, result {800, 600}.
        If maxW = 0 Or maxH = 0 Then
            If imgW > imgH Then
                If Not maxW = 0 Then newH = maxW : newW = maxW / pomer
                If Not maxH = 0 Then newW = maxH : newH = maxH * pomer
            Else
                If Not maxW = 0 Then newH = maxW : newW = maxW * pomer
                If Not maxH = 0 Then newW = maxH : newH = maxH / pomer
            End If
        End If
        ' CInt rounds half to even, so a derived side of 562.5 becomes 562.
        Return {CInt(newH), CInt(newW)}
    End Function
    Public Function ThumbnailCallback() As Boolean
        Return False
    End Function
    ''' <summary>
    ''' Renders one image to vystup: loads vstup, optionally rotates it, scales it to the chosen
    ''' size, adds a border, a date stamp and, when typ is "preview", a size caption, then saves it
    ''' as JPEG with the quality in kvalita_vystupu, whatever extension vystup has.
    ''' </summary>
    Public Sub proved_upravu(ByVal vstup As String, ByVal vystup As String, ByVal typ As String)
        Dim img As New Bitmap(vstup)
        ' cbRotate indexes 0 to 2 and 3 to 5 use the same three rotations in reverse order; any
        ' other index leaves the image unrotated.
        If chkSetRotate.Checked Then
            Select Case cbRotate.SelectedIndex
                Case 0 'pravo
                    img.RotateFlip(RotateFlipType.Rotate90FlipNone)
                Case 1
                    img.RotateFlip(RotateFlipType.Rotate180FlipNone)
                Case 2
                    img.RotateFlip(RotateFlipType.Rotate270FlipNone)
                Case 3
                    img.RotateFlip(RotateFlipType.Rotate270FlipNone)
                Case 4
                    img.RotateFlip(RotateFlipType.Rotate180FlipNone)
                Case 5
                    img.RotateFlip(RotateFlipType.Rotate90FlipNone)

            End Select
        End If
        Dim qualityEncoder As System.Drawing.Imaging.Encoder
        Dim myEncoderParameter As System.Drawing.Imaging.EncoderParameter
        Dim jpgEncoder As ImageCodecInfo
        Dim myEncoderParameters As EncoderParameters
        ' kvalita_vystupu is set in cbQuality_SelectedIndexChanged (50, 85 or 100); GetEncoderInfo
        ' yields Nothing when no JPEG encoder is installed.
        qualityEncoder = Encoder.Quality
        myEncoderParameter = New EncoderParameter(qualityEncoder, kvalita_vystupu)
        jpgEncoder = GetEncoderInfo("image/jpeg")
        myEncoderParameters = New EncoderParameters(1)
        myEncoderParameters.Param(0) = myEncoderParameter

        Dim newDim() As Integer
        ' cbBasSize index 0 keeps the original pixel size; any other index uses wdt and hgt, read
        ' in cmdPlay_Click, as pixels or as percentages of the original.
        If cbBasSize.SelectedIndex = 0 Then
            newDim = {img.Width, img.Height}
        Else
            If cbSizeProc.Items(cbSizeProc.SelectedIndex) = "px" Then
                newDim = upravit_velikost(img.Width, img.Height, wdt, hgt, img.HorizontalResolution, img.VerticalResolution, False)
            Else
                ' Percent mode first turns the percentages into a pixel box: 4000x3000 at 50 and
                ' 50 gives a 2000x1500 box, while a height of 0 gives maxH 0 so the height is
                ' derived.
                newDim = upravit_velikost(img.Width, img.Height, img.Width * wdt / 100, img.Height * hgt / 100, img.HorizontalResolution, img.VerticalResolution, False)
            End If
        End If

        Dim newImg As New Bitmap(newDim(0), newDim(1))
        Dim tG As Graphics = Graphics.FromImage(newImg)
        If anti_alias Then
            tG.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBilinear
        End If
        ' The border comes from filling the whole canvas with the border colour and drawing the
        ' picture inset by the border width on every side, so it eats into the target size: an
        ' 800x600 canvas with width 10 gets the picture at (10,10) sized 780x580.
        If chkOkraj.Checked And IsNumeric(txtOkrajWdt.Text) Then
            tG.FillRectangle(New SolidBrush(cmdColor.BackColor), 0, 0, newDim(0), newDim(1))
            tG.DrawImage(img, CInt(txtOkrajWdt.Text), CInt(txtOkrajWdt.Text), newDim(0) - CInt(CDbl(txtOkrajWdt.Text) * 2), newDim(1) - CInt(CDbl(txtOkrajWdt.Text) * 2))
        Else
            tG.DrawImage(img, 0, 0, newDim(0), newDim(1))
        End If

        If chkCreateDate.Checked Then
            ' Font size is column 1 of TextSize for the chosen index; the text is the earliest of
            ' the file's timestamps, formatted with TextFormat plus an optional time.
            Dim myFont As New System.Drawing.Font("Arial", CInt(TextSize(cbFontSize.SelectedIndex, 1)), FontStyle.Bold)
            Dim fi As New FileInfo(vstup)
            Dim widthBorder As Int16 = 0
            Dim tx As Int16
            Dim ty As Int16
            Dim size As SizeF

            size = tG.MeasureString(datumVytvoreni(fi).ToString(TextFormat(cbTextFormat.SelectedIndex) & IIf(chkShowTime.Checked, " HH:mm:ss", "")), myFont)

            ' Positions keep a 10 px margin inside the border; right and bottom alignment subtract
            ' the measured text width or the font height. With an 800 px canvas, text width 150
            ' and border 10, tx = 800 - 150 - 10 - 10 = 630.
            If chkOkraj.Checked And IsNumeric(txtOkrajWdt.Text) Then widthBorder = CInt(txtOkrajWdt.Text)
            If rdTextAlTL.Checked Then tx = 10 + widthBorder : ty = 10 + widthBorder
            If rdTextAlBL.Checked Then tx = 10 + widthBorder : ty = newDim(1) - 10 - myFont.Height - widthBorder
            If rdTextAlTR.Checked Then tx = newDim(0) - size.Width - 10 - widthBorder : ty = 10 + widthBorder
            If rdTextAlBR.Checked Then tx = newDim(0) - size.Width - 10 - widthBorder : ty = newDim(1) - 10 - myFont.Height - widthBorder

            ' The backdrop is filled before the text is drawn so it sits underneath; its
            ' transparency comes from podkladAlpha.
            If chkPodklad.Checked Then
                tG.FillRectangle(New SolidBrush(Color.FromArgb(podkladAlpha, cmdPodkladBarva.BackColor)), tx, ty, size.Width - 3, myFont.Height)
            End If
            tG.DrawString(datumVytvoreni(fi).ToString(TextFormat(cbTextFormat.SelectedIndex) & IIf(chkShowTime.Checked, " HH:mm:ss", "")), myFont, New SolidBrush(btnFontColor.BackColor), tx, ty)


        End If
        ' Preview renders get a yellow caption with the final pixel size in the top left corner,
        ' drawn last so it covers the border and stamp.
        If typ = "preview" Then
            tG.DrawString(String.Format("Šířka: {1} px{0}Výška: {2} px", System.Environment.NewLine, newImg.Width, newImg.Height), New Font("arial", 10, FontStyle.Bold), Brushes.Yellow, 10, 10)
        End If

        ' Saving comes before disposal since newImg and its Graphics must still exist; img goes
        ' last, which releases the lock that loading a Bitmap from a path keeps on vstup.
        newImg.Save(vystup, jpgEncoder, myEncoderParameters)
        tG.Dispose()
        newImg.Dispose()
        img.Dispose()
    End Sub
    ''' <summary>
    ''' Each tick handles the single item at imgPos and then advances, until imgPos passes the last
    ''' index and the run is closed.
    ''' </summary>
    Private Sub tmr_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmr.Tick
        If imgPos <= lvImage.Items.Count - 1 Then
            ' And binds tighter than Or, so an item is processed when no outputs existed, when
            ' overwrite was accepted, or when it was refused and this name is not among the
            ' existing outputs; BinarySearch relies on the sort in zmen_stavy.
            If ((existujici_soubory.Count = 0 And Not file_overwrite) Or (existujici_soubory.Count > 0 And file_overwrite Or Not file_overwrite And existujici_soubory.BinarySearch(lvImage.Items.Item(imgPos).Text) < 0)) Then
                If zmensuje_se Then proved_upravu(lvImage.Items.Item(imgPos).Name, Path.Combine(stPath.Text, "miniatury", lvImage.Items.Item(imgPos).Text), "")
                If rozraduje_se Then rozrad()
            End If
            ' Counter and progress advance for skipped items too, so prgBar, whose maximum is the
            ' item count, ends full.
            stStatFiles.Text = imgPos + 1 & "/" & lvImage.Items.Count
            prgBar.Value = imgPos + 1
            imgPos = imgPos + 1
        Else
            ' Completion clears the collected names and overwrite answer so the next start asks
            ' again, and clears the running flag before zmen_stavy so it switches back to idle.
            tmr.Enabled = False : existujici_soubory.Clear() : file_overwrite = False
            If zmensuje_se Then
                zmensuje_se = False : zmen_stavy()
                System.Windows.Forms.MessageBox.Show("Obrázky byly úspěšně upraveny.", System.Windows.Forms.Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            If rozraduje_se Then
                rozraduje_se = False : zmen_stavy()
                System.Windows.Forms.MessageBox.Show("Obrázky byly úspěšně rozřazeny.", System.Windows.Forms.Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns the earliest of creation, last access and last write time, used as the photo date; a
    ''' copied file gets a fresh creation time but can keep an older write time, and the older one
    ''' wins.
    ''' </summary>
    Private Function datumVytvoreni(ByVal f As FileInfo) As Date
        Dim d1 As Date = f.CreationTime
        Dim d2 As Date = f.LastAccessTime
        Dim d3 As Date = f.LastWriteTime

        If d2 < d1 Then d1 = d2
        If d3 < d1 Then d1 = d3
        Return d1
    End Function
    ''' <summary>
    ''' Moves the current item into a "Na šířku" folder when wider than tall or "Na výšku" when
    ''' taller than wide; square images stay in place. Both folders are ensured on every call,
    ''' joined to stPath.Text by plain concatenation.
    ''' </summary>
    Private Sub rozrad()
        Dim fs As New FileStream(lvImage.Items.Item(imgPos).Name, FileMode.Open)
        Dim img As New Bitmap(fs)
        If Not IO.Directory.Exists(stPath.Text & "Na výšku") Then IO.Directory.CreateDirectory(stPath.Text & "Na výšku")
        If Not IO.Directory.Exists(stPath.Text & "Na šířku") Then IO.Directory.CreateDirectory(stPath.Text & "Na šířku")
        Dim Cheight As Integer = img.Height
        Dim Cwidth As Integer = img.Width
        ' Bitmap and stream are closed before the move, as the open stream would keep the file
        ' locked.
        img.Dispose()
        fs.Close()
        If Cwidth > Cheight Then
            ' File.Move does not replace an existing target, so with overwrite accepted the old
            ' copy is deleted first.
            If file_overwrite And IO.File.Exists(stPath.Text & "Na šířku\" & lvImage.Items.Item(imgPos).Text) Then IO.File.Delete(stPath.Text & "Na šířku\" & lvImage.Items.Item(imgPos).Text)
            IO.File.Move(lvImage.Items.Item(imgPos).Name, stPath.Text & "Na šířku\" & lvImage.Items.Item(imgPos).Text)
        ElseIf Cwidth < Cheight Then
            If file_overwrite And IO.File.Exists(stPath.Text & "Na výšku\" & lvImage.Items.Item(imgPos).Text) Then IO.File.Delete(stPath.Text & "Na výšku\" & lvImage.Items.Item(imgPos).Text)
            IO.File.Move(lvImage.Items.Item(imgPos).Name, stPath.Text & "Na výšku\" & lvImage.Items.Item(imgPos).Text)
        End If
    End Sub
    ''' <summary>
    ''' Scans the installed encoders in order and returns the first whose MIME type matches, or
    ''' Nothing.
    ''' </summary>
    Private Shared Function GetEncoderInfo(ByVal mimeType As String) As ImageCodecInfo
        Dim j As Integer
        Dim encoders() As ImageCodecInfo
        encoders = ImageCodecInfo.GetImageEncoders()
        For j = 0 To encoders.Length - 1
            If encoders(j).MimeType = mimeType Then Return encoders(j)
        Next
        Return Nothing
    End Function
    Private Sub lvImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvImage.Click
        SHOWimgPrev()
    End Sub
    Private Sub lv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lv.KeyDown
        ' Enter loads the focused entry of lv through nacti in Vse mode.
        If e.KeyCode = Keys.Enter Then nacti(lv.FocusedItem.Text, nacti_typ.Vse)
    End Sub
    ''' <summary>
    ''' Shows the focused item in picPreview scaled to fit 200x150 and fills the labels with its
    ''' name, pixel size, resolution, file size and creation time; any failure is shown as a warning
    ''' rather than thrown.
    ''' </summary>
    Private Sub SHOWimgPrev()
        Try
            Using fs As New FileStream(lvImage.FocusedItem.Name, FileMode.Open)
                Dim FI As New FileInfo(lvImage.FocusedItem.Name)
                Dim imgo As Bitmap = New Bitmap(fs)
                Dim newM() As Integer = upravit_velikost(imgo.Width, imgo.Height, 200, 150, imgo.HorizontalResolution, imgo.VerticalResolution, False)
                Dim imgo3 As New Bitmap(newM(0), newM(1))
                Dim G2 As Graphics = Graphics.FromImage(imgo3)
                G2.CompositingQuality = CompositingQuality.HighSpeed
                G2.InterpolationMode = InterpolationMode.High
                G2.DrawImage(imgo, 0, 0, newM(0), newM(1))
                ' The previous preview bitmap is disposed before replacement; imgo3 is kept
                ' because picPreview now holds it.
                If picPreview.Image IsNot Nothing Then picPreview.Image.Dispose()
                picPreview.Image = imgo3
                lblInfo.Text = lvImage.FocusedItem.Text
                lblInfoDim.Text = imgo.Width & " x " & imgo.Height & " px"
                lblInfoRes.Text = imgo.HorizontalResolution & " dpi"
                lblInfoSize.Text = fsize(FI.Length)
                lblInfoCreated.Text = FI.CreationTime.ToString("d.M.yyyy HH:mm")
                ' imgo is disposed inside the Using, before the stream closes, because a bitmap
                ' loaded from a stream needs that stream for its whole life.
                G2.Dispose() : imgo.Dispose()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Chyba", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    Private Sub lvImage_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvImage.DoubleClick
        Dim proces As New Process
        proces.StartInfo.FileName = lvImage.FocusedItem.Name
        proces.Start()
    End Sub
    Private Sub lvImage_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvImage.KeyUp
        SHOWimgPrev()
    End Sub
    ''' <summary>
    ''' Index 0 means original size, 1 custom entry, 2 up to cb_vlastni_od - 1 the built-in sizes in
    ''' pole_velikosti, and cb_vlastni_od onward the saved profiles in profil.
    ''' </summary>
    Private Sub cbBasSize_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbBasSize.SelectedIndexChanged
        If cbBasSize.SelectedIndex = 1 Then     ' vlastni
            txtDescW.Enabled = True : txtDescH.Enabled = True
            cbSizeProc.Enabled = True
            cmdProfilSave.Enabled = True
            cmdProfilSave.Text = "Vytvořit" : cmdProfilSave.Tag = "create"
            If cbQuality.Items.Count > 0 Then cbQuality.SelectedIndex = 2
        Else
            ' Built-in choices lock the fields; index 2 reads pole_velikosti row 0, index 3 row 1
            ' and so on, while index 0 clears the fields.
            If cbBasSize.SelectedIndex < cb_vlastni_od Then
                txtDescW.Enabled = False : txtDescH.Enabled = False
                cmdProfilSave.Enabled = False
                cbSizeProc.Enabled = False
                If cbSizeProc.Items.Count > 0 Then cbSizeProc.SelectedIndex = 0
                If cbBasSize.SelectedIndex > 1 Then
                    txtDescW.Text = pole_velikosti(cbBasSize.SelectedIndex - 2, 0) : txtDescH.Text = pole_velikosti(cbBasSize.SelectedIndex - 2, 1)
                Else
                    txtDescW.Text = "" : txtDescH.Text = ""
                End If
                If cbQuality.Items.Count > 0 Then cbQuality.SelectedIndex = 2
                cmdProfilDelete.Enabled = False
            Else
                ' The profile row is the combo index minus cb_vlastni_od, so with cb_vlastni_od 5,
                ' index 6 reads profil(1); a stored quality index is applied only if cbQuality has
                ' that many items.
                cmdProfilSave.Enabled = True
                cmdProfilSave.Text = "Uložit" : cmdProfilSave.Tag = "save"
                cmdProfilDelete.Enabled = True
                txtDescW.Enabled = True : txtDescH.Enabled = True
                cbSizeProc.Enabled = True
                If profil_count > 0 Then
                    ' Profile fields used here are 1 width, 2 height, 3 unit ("%" or otherwise px)
                    ' and 4 quality index.
                    ' At start the unit list is still empty; inicializace then restores the stored unit.
                    If cbSizeProc.Items.Count > 0 And profil(cbBasSize.SelectedIndex - cb_vlastni_od)(3) = "%" Then
                        cbSizeProc.SelectedIndex = 1
                    ElseIf cbSizeProc.Items.Count > 0 Then
                        cbSizeProc.SelectedIndex = 0
                    End If
                    If cbQuality.Items.Count > 0 And profil(cbBasSize.SelectedIndex - cb_vlastni_od)(4) < cbQuality.Items.Count Then
                        cbQuality.SelectedIndex = profil(cbBasSize.SelectedIndex - cb_vlastni_od)(4)
                    End If
                    txtDescW.Text = profil(cbBasSize.SelectedIndex - cb_vlastni_od)(1)
                    txtDescH.Text = profil(cbBasSize.SelectedIndex - cb_vlastni_od)(2)
                Else
                    cbSizeProc.SelectedIndex = 0
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' One button starts and stops; its caption, set by zmen_stavy, decides which. A start needs a
    ''' non-empty list and no resize already running.
    ''' </summary>
    Private Sub cmdPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPlay.Click
        If cmdPlay.Text <> "Zastavit" Then
            If lvImage.Items.Count > 0 Then
                If Not zmensuje_se Then
                    wdt = 0 : hgt = 0
                    ' An empty or non-numeric field counts as 0, which upravit_velikost treats as
                    ' "derive from the other side".
                    If IsNumeric(txtDescW.Text) Then wdt = CInt(txtDescW.Text)
                    If IsNumeric(txtDescH.Text) Then hgt = CInt(txtDescH.Text)
                    ' Original size needs no numbers; any other choice needs at least one positive
                    ' side.
                    If cbBasSize.SelectedIndex = 0 Or (cbBasSize.SelectedIndex > 0 And (wdt > 0 Or hgt > 0)) Then

                        ' Written before the run so nacti_registry restores these values at the
                        ' next launch.
                        reg.SetValue("BorderWidth", txtOkrajWdt.Text)
                        reg.SetValue("ImageWidth", txtDescW.Text)
                        reg.SetValue("ImageHeight", txtDescH.Text)
                        reg.SetValue("ImageSizeType", cbBasSize.SelectedIndex)

                        Dim ix As ListViewItem
                        ' Each start collects the names and asks again, whatever a stopped or refused
                        ' start left behind.
                        existujici_soubory.Clear() : file_overwrite = False
                        ' Collects the names already present in the miniatury folder so one
                        ' question covers all of them; Cancel abandons the start, No leaves
                        ' file_overwrite False so tmr_Tick skips those names.
                        For Each ix In lvImage.Items
                            If IO.File.Exists(stPath.Text & "miniatury\" & ix.Text) Then
                                existujici_soubory.Add(ix.Text)
                            End If
                        Next
                        If existujici_soubory.Count > 0 Then
                            Dim mb As System.Windows.Forms.DialogResult = System.Windows.Forms.MessageBox.Show(String.Format("Ve složce miniatury {1} již existuje.{0}Chcete všechny přepsat?", System.Environment.NewLine, sklon(existujici_soubory.Count, "soubor")), System.Windows.Forms.Application.ProductName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                            If mb = DialogResult.Cancel Then existujici_soubory.Clear() : Exit Sub
                            If mb = DialogResult.Yes Then file_overwrite = True
                        End If
                        ' And binds tighter than Or: pixels always pass, percentages only when wdt
                        ' is at most 100.
                        If cbSizeProc.Items(cbSizeProc.SelectedIndex) = "px" Or cbSizeProc.Items(cbSizeProc.SelectedIndex) = "%" And wdt <= 100 Then
                            imgPos = 0
                            zmensuje_se = True : zmen_stavy()
                            tmr.Enabled = True

                        Else
                            MessageBox.Show("Maximálně 100%", System.Windows.Forms.Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If
                    Else
                        MessageBox.Show("Nejprve zadejte alespoň jeden rozměr!", System.Windows.Forms.Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            End If
        Else
            ' Both flags are cleared before zmen_stavy so it takes the idle branch; imgPos stays
            ' where it stopped and is reset at the next start.
            zmensuje_se = False : rozraduje_se = False : zmen_stavy() : tmr.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Sets the controls from zmensuje_se and rozraduje_se: running disables navigation and tools
    ''' and prepares the progress bar, idle reloads the lists and resets the counters.
    ''' </summary>
    Private Sub zmen_stavy()
        If zmensuje_se Or rozraduje_se Then
            If zmensuje_se Then lblProgress.Text = "Probíhá hromadná úprava"
            If rozraduje_se Then lblProgress.Text = "Probíhá rozřazování"
            cmdPlay.Text = "Zastavit"
            ' tmr_Tick looks names up with BinarySearch, which needs them sorted; the folder's own order
            ' is not sorted on every file system.
            existujici_soubory.Sort()
            cmdPrev.Enabled = False : ToolImage.Enabled = False : ToolFile.Enabled = False
            ' The output folder must exist before the first tick writes into it.
            If zmensuje_se Then If Not IO.Directory.Exists(stPath.Text & "miniatury") Then IO.Directory.CreateDirectory(stPath.Text & "miniatury")
            prgBar.Maximum = lvImage.Items.Count : typ.Enabled = False
        Else
            ' In this branch both flags are False, so both reloads always run, folders first and
            ' then everything.
            If Not zmensuje_se Then nacti("", nacti_typ.Slozky)
            If Not rozraduje_se Then nacti("", nacti_typ.Vse)
            lblProgress.Text = Nothing
            ToolImage.Enabled = True : ToolFile.Enabled = True
            cmdPrev.Enabled = True : typ.Enabled = True
            cmdPlay.Text = "Spustit"
            stStatFiles.Text = "0/" & lvImage.Items.Count
            prgBar.Value = 0
        End If
    End Sub
    ''' <summary>
    ''' Maps the quality choice to JPEG quality 0 to 50, 1 to 85 and 2 to 100; any other index keeps
    ''' the previous value. The index itself is stored.
    ''' </summary>
    Private Sub cbQuality_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbQuality.SelectedIndexChanged
        Select Case cbQuality.SelectedIndex
            Case 0
                kvalita_vystupu = 50
            Case 1
                kvalita_vystupu = 85
            Case 2
                kvalita_vystupu = 100
        End Select
        reg.SetValue("ImageQuality", cbQuality.SelectedIndex)
    End Sub
    Private Sub cmdColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColor.Click
        If clr.ShowDialog() = Windows.Forms.DialogResult.OK Then
            cmdColor.BackColor = clr.Color
            ' Stored as an ARGB integer, which nacti_registry turns back with Color.FromArgb.
            reg.SetValue("BorderColor", clr.Color.ToArgb)
        End If
    End Sub
    ''' <summary>
    ''' Restores saved settings from reg, each with a default when missing: white border and text
    ''' colour, black backdrop, empty sizes and bottom-left text.
    ''' </summary>
    Private Sub nacti_registry()
        pth = reg.GetValue("LastPath", "0")
        cmdColor.BackColor = Color.FromArgb(reg.GetValue("BorderColor", Color.FromName("White").ToArgb))
        btnFontColor.BackColor = Color.FromArgb(reg.GetValue("TextColor", Color.FromName("White").ToArgb))
        txtOkrajWdt.Text = reg.GetValue("BorderWidth", "")
        txtDescW.Text = reg.GetValue("ImageWidth", "") : txtDescH.Text = reg.GetValue("ImageHeight", "")
        chkShowTime.Checked = reg.GetValue("TextShowTime", False)

        ' An unknown stored name checks no radio button, leaving the current choice.
        Dim alignTo As String = reg.GetValue("TextAlign", "BottomLeft")
        Select Case alignTo
            Case "TopLeft"
                rdTextAlTL.Checked = True
            Case "TopRight"
                rdTextAlTR.Checked = True
            Case "BottomLeft"
                rdTextAlBL.Checked = True
            Case "BottomRight"
                rdTextAlBR.Checked = True
        End Select
        If reg.GetValue("TextBack", False) Then chkPodklad.Checked = True
        cmdPodkladBarva.BackColor = Color.FromArgb(reg.GetValue("TextBackColor", Color.FromName("Black").ToArgb))
        If reg.GetValue("TypeCreated", False) Then chkCreateDate.Checked = True
        If reg.GetValue("TypeBorder", False) Then chkOkraj.Checked = True
        ' 0 selects tbARNot, 1 tbARBack, and any other value, including the default 2, tbARFront.
        Dim AftRot As Object = reg.GetValue("AfterRotating", 2)
        If AftRot = 0 Then
            tbARNot.Checked = True
        ElseIf AftRot = 1 Then
            tbARBack.Checked = True
        Else
            tbARFront.Checked = True
        End If
    End Sub
End Class
