Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32

''' <summary>
''' The tests run the main form on the sample folder and judge the resize batch, border, date stamp,
''' rotation, preview, profiles, restored settings and About box by what appears in the miniatury
''' subfolder and on the forms.
''' </summary>
Public Class UpravyTests
    Inherits TestProgramu

    ''' <summary>
    ''' xUnit creates a new instance for every test, so each test gets its own folder from
    ''' SlozkaSObrazky.
    ''' </summary>
    Private ReadOnly slozka As String = SlozkaSObrazky()
    ''' <summary>
    ''' No separator is added after slozka, so this path is a subfolder only if slozka already ends
    ''' with one.
    ''' </summary>
    Private ReadOnly miniatury As String = slozka & "miniatury" & Path.DirectorySeparatorChar

    ''' <summary>
    ''' Clicks cmdPlay through Dobehni and returns the collected message texts; odpovedi answer the
    ''' overwrite question with Yes, No or Cancel.
    ''' </summary>
    Private Shared Function Davka(ByVal f As Form1, ByVal ParamArray odpovedi() As Object) As List(Of String)
        Return Dobehni(f, AddressOf f.cmdPlay.PerformClick, odpovedi)
    End Function

    ''' <summary>
    ''' In a single-line If, both colon-joined assignments run only when w is not Nothing, so the
    ''' preset rows leave both boxes untouched.
    ''' </summary>
    Private Shared Sub Velikost(ByVal f As Form1, ByVal volba As Integer, ByVal jednotka As Integer, ByVal w As String, ByVal h As String)
        f.cbBasSize.SelectedIndex = volba
        f.cbSizeProc.SelectedIndex = jednotka
        If w IsNot Nothing Then f.txtDescW.Text = w : f.txtDescH.Text = h
    End Sub

    ''' <summary>
    ''' The source land.jpg is 400x300: width 200 gives height 150, height 150 gives width 200, a
    ''' 100x100 box is limited by width to 100x75, and 50% gives 200x150. Row 6 expects 100x75,
    ''' which matches the 100 px width of the stored profile.
    ''' </summary>
    <Theory>
    <InlineData(0, 0, Nothing, Nothing, 400, 300)>
    <InlineData(1, 0, "200", "", 200, 150)>
    <InlineData(1, 0, "", "150", 200, 150)>
    <InlineData(1, 0, "100", "100", 100, 75)>
    <InlineData(1, 1, "50", "", 200, 150)>
    <InlineData(2, 0, Nothing, Nothing, 320, 240)>
    <InlineData(6, 0, Nothing, Nothing, 100, 75)>
    Public Sub DavkaZapiseJpegVeVybraneVelikosti(ByVal volba As Integer, ByVal jednotka As Integer, ByVal w As String, ByVal h As String, ByVal sirka As Integer, ByVal vyska As Integer)
        ' The profile is stored before Pokracuj so that the form already has it when it starts.
        Registry.LocalMachine.CreateSubKey(KlicProgramu).SetValue("Profiles", "mala,100,,px,1")
        Dim f As Form1 = Pokracuj(slozka)
        Velikost(f, volba, jednotka, w, h)
        Assert.Equal({"Obrázky byly úspěšně upraveny."}, Davka(f))
        Assert.Equal(New Size(sirka, vyska), Rozmer(miniatury & "land.jpg"))
        Assert.Equal(3, Directory.GetFiles(miniatury).Length)
        ' sq.bmp keeps its name but must hold JPEG data, so the check uses the decoded RawFormat
        ' GUID rather than the extension.
        Using b As New Bitmap(miniatury & "sq.bmp")
            Assert.Equal(Imaging.ImageFormat.Jpeg.Guid, b.RawFormat.Guid)
        End Using
    End Sub

    Private Shared Function Barva(ByVal soubor As String, ByVal x As Integer, ByVal y As Integer) As Color
        Using b As New Bitmap(soubor)
            Return b.GetPixel(x, y)
        End Using
    End Function

    Private Shared Function JeModra(ByVal c As Color) As Boolean
        ' The loose limits allow for JPEG compression noise around a blue pixel.
        Return c.B > 200 AndAlso c.R < 60 AndAlso c.G < 60
    End Function

    <Fact>
    Public Sub OkrajDatumAOtoceni()
        Dim f As Form1 = Pokracuj(slozka)
        f.typ.SelectedTab = f.tabOkraj
        f.chkOkraj.Checked = True
        f.txtOkrajWdt.Text = "10"
        f.clr.Color = Color.Red
        ' clr is set before cmdColor is clicked, so red becomes the border color.
        Odpovidej(Sub() f.cmdColor.PerformClick())
        ' Height 600 on the 400x300 source gives 800x600, so x=3 and x=796 fall inside the 10 px
        ' border on each side, and (400,300) is the center.
        Velikost(f, 1, 0, "", "600")
        Davka(f)
        For Each okraj As Color In {Barva(miniatury & "land.jpg", 3, 300), Barva(miniatury & "land.jpg", 796, 300)}
            Assert.True(okraj.R > 200 AndAlso okraj.B < 60, okraj.ToString)
        Next
        Assert.True(JeModra(Barva(miniatury & "land.jpg", 400, 300)))

        Velikost(f, 0, 0, Nothing, Nothing)
        f.chkOkraj.Checked = False
        f.chkCreateDate.Checked = True
        f.rdTextAlBR.Checked = True
        ' The earlier outputs still exist, so the overwrite question is answered Yes.
        Davka(f, DialogResult.Yes)
        Using b As New Bitmap(miniatury & "land.jpg")
            ' Scans a 140x40 block from (250,250) to (389,289) near the bottom-right of the
            ' 400x300 output, where the date is aligned. Any non-blue pixel there counts as drawn
            ' text, while (20,20) must stay blue.
            Dim roh = Enumerable.Range(250, 140).SelectMany(Function(x) Enumerable.Range(250, 40).Select(Function(y) b.GetPixel(x, y)))
            Assert.Contains(roh, Function(c) Not JeModra(c))
            Assert.True(JeModra(b.GetPixel(20, 20)))
        End Using

        f.chkCreateDate.Checked = False
        f.chkSetRotate.Checked = True
        f.cbRotate.SelectedIndex = 0
        Davka(f, DialogResult.Yes)
        ' Rotation choice 0 turns the 400x300 image a quarter turn, which swaps its sides to
        ' 300x400.
        Assert.Equal(New Size(300, 400), Rozmer(miniatury & "land.jpg"))
    End Sub

    <Fact>
    Public Sub KontrolyPredSpustenimAZastaveni()
        Dim f As Form1 = Pokracuj(slozka)
        ' Width "x" is not a number and height is empty, so the dimension check fires. The 150%
        ' run then hits the 100% limit, and neither run creates the output folder.
        Velikost(f, 1, 0, "x", "")
        Assert.Equal({"Nejprve zadejte alespoň jeden rozměr!"}, Davka(f))
        Velikost(f, 1, 1, "150", "")
        Assert.Equal({"Maximálně 100%"}, Davka(f))
        Assert.False(Directory.Exists(miniatury))
        ' LostFocus is raised directly because the box never gets real focus here. The handler
        ' clamps 150 to 100, and an empty box must pass through without failing.
        Vyvolej(f.txtDescW, "LostFocus", EventArgs.Empty)
        Assert.Equal("100", f.txtDescW.Text)
        f.txtDescW.Text = ""
        Vyvolej(f.txtDescW, "LostFocus", EventArgs.Empty)

        Velikost(f, 0, 0, Nothing, Nothing)
        Davka(f)
        ' A 10x10 replacement lets the later checks tell whether a batch rewrote land.jpg.
        Obrazek(miniatury & "land.jpg", 10, 10, Imaging.ImageFormat.Jpeg)
        ' Cancel is used only to capture the question, which counts the 3 files already present.
        Dim otazka As String = Davka(f, DialogResult.Cancel).Single
        Assert.StartsWith("Ve složce miniatury 3 soubory již existuje.", otazka)
        Davka(f, DialogResult.No)
        Assert.Equal(New Size(10, 10), Rozmer(miniatury & "land.jpg"))
        File.Delete(miniatury & "sq.bmp")
        ' Yes rewrites the outputs: land.jpg returns to 400x300 and the deleted sq.bmp is created
        ' again.
        Davka(f, DialogResult.Yes)
        Assert.Equal(New Size(400, 300), Rozmer(miniatury & "land.jpg"))
        Assert.True(File.Exists(miniatury & "sq.bmp"))

        Obrazek(miniatury & "land.jpg", 10, 10, Imaging.ImageFormat.Jpeg)
        Velikost(f, 1, 1, "150", "")
        ' Even after Yes, the percent limit stops the batch and its message comes last, so
        ' land.jpg stays 10x10 for the stop check below.
        Assert.Equal("Maximálně 100%", Davka(f, DialogResult.Yes).Last)
        Velikost(f, 0, 0, Nothing, Nothing)
        ' Odpovidej returns once the question is answered while the batch is still running, so the
        ' button reads Zastavit and the next click stops it.
        Assert.Equal(otazka, Odpovidej(Sub() f.cmdPlay.PerformClick(), DialogResult.Yes).Single)
        Assert.Equal("Zastavit", f.cmdPlay.Text)
        f.cmdPlay.PerformClick()
        ' Gives the stop time to take effect while Odpovidej confirms that no dialog appears.
        Assert.Empty(Odpovidej(Sub() Cekej(Function() False, 1)))
        Assert.Equal("Spustit", f.cmdPlay.Text)
        Assert.Equal(otazka, Davka(f, DialogResult.No).First)
        ' Neither the stopped run nor the run answered No rewrote land.jpg.
        Assert.Equal(New Size(10, 10), Rozmer(miniatury & "land.jpg"))
    End Sub

    <Fact>
    Public Sub NahledUkazeVysledekVOkne()
        Dim f As Form1 = Pokracuj(slozka)
        Velikost(f, 1, 0, "200", "")
        ' Preview uses the focused list item, so land.jpg is focused before cmdPrev is clicked.
        f.lvImage.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "land.jpg").Focused = True
        f.cmdPrev.PerformClick()
        Dim okno As frmPrev = Application.OpenForms.OfType(Of frmPrev).Single
        ' The image may appear after the click returns; both the file at ImageLocation and the
        ' displayed image must be 200x150.
        Cekej(Function() okno.PictureBox1.Image IsNot Nothing)
        Assert.Equal(New Size(200, 150), Rozmer(okno.PictureBox1.ImageLocation))
        Assert.Equal(New Size(200, 150), okno.PictureBox1.Image.Size)
    End Sub

    <Fact>
    Public Sub ProfilyVytvoritUlozitSmazat()
        Dim f As Form1 = Pokracuj(slozka)
        Velikost(f, 1, 0, "100", "80")
        ' The prompt is answered with mala; the stored entry holds the name, width, height, unit
        ' and a fifth value.
        Odpovidej(Sub() f.cmdProfilSave.PerformClick(), "mala")
        Assert.Equal("mala", f.cbBasSize.Items(f.cbBasSize.Items.Count - 1))
        Assert.Equal("mala,100,80,px,2", Nastaveni("Profiles"))
        Davka(f)
        f.Close()

        ' Pokracuj without a folder must open with no dialog and reselect the saved profile with
        ' its values.
        Assert.Empty(Odpovidej(Sub() f = Pokracuj()))
        Assert.Equal("mala", f.cbBasSize.Text)
        Assert.Equal({"100", "80", "px", "Vysoká"}, {f.txtDescW.Text, f.txtDescH.Text, f.cbSizeProc.Text, f.cbQuality.Text})
        Davka(f, DialogResult.Yes)
        ' The profile box is 100x80 px, and port.png comes out 48x80, so height limits the
        ' portrait image.
        Assert.Equal(New Size(48, 80), Rozmer(miniatury & "port.png"))

        Assert.Equal("Uložit", f.cmdProfilSave.Text)
        f.txtDescW.Text = "150"
        Odpovidej(Sub() f.cmdProfilSave.PerformClick(), "velka")
        ' Saving under velka replaces the stored list instead of appending, and an empty name
        ' leaves it unchanged.
        Assert.Equal("velka,150,80,px,2", Nastaveni("Profiles"))
        Odpovidej(Sub() f.cmdProfilSave.PerformClick(), "")
        Assert.Equal("velka,150,80,px,2", Nastaveni("Profiles"))

        ' Deleting empties the stored list and removes velka from the combo box.
        f.cmdProfilDelete.PerformClick()
        Assert.Equal("", Nastaveni("Profiles"))
        Assert.DoesNotContain("velka", f.cbBasSize.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub NastaveniSeVratiPriDalsimStartu()
        Dim f As Form1 = Pokracuj(slozka)
        f.chkOkraj.Checked = True : f.txtOkrajWdt.Text = "7"
        f.chkCreateDate.Checked = True : f.chkShowTime.Checked = True : f.rdTextAlTR.Checked = True
        f.chkPodklad.Checked = True
        f.cbTextFormat.SelectedIndex = 3 : f.cbFontSize.SelectedIndex = 0 : f.cbRotate.SelectedIndex = 4
        f.typ.SelectedTab = f.tabOkraj
        f.clr.Color = Color.Red : Odpovidej(Sub() f.cmdColor.PerformClick())
        f.typ.SelectedTab = f.tabDatum
        f.clr.Color = Color.Lime : Odpovidej(Sub() f.btnFontColor.PerformClick())
        f.clr.Color = Color.Yellow : Odpovidej(Sub() f.cmdPodkladBarva.PerformClick())
        f.tbARBack.PerformClick()
        Velikost(f, 1, 1, "50", "40")
        f.cbQuality.SelectedIndex = 1
        Davka(f)
        f.Close()

        ' Every option changed above must come back after Close and a new Pokracuj.
        f = Pokracuj()
        Assert.Equal(slozka, f.stPath.Text)
        Assert.Equal("7", f.txtOkrajWdt.Text)
        Assert.True(f.chkOkraj.Checked AndAlso f.chkCreateDate.Checked AndAlso f.chkShowTime.Checked AndAlso f.rdTextAlTR.Checked AndAlso f.chkPodklad.Checked)
        Assert.Equal({3, 0, 4}, {f.cbTextFormat.SelectedIndex, f.cbFontSize.SelectedIndex, f.cbRotate.SelectedIndex})
        ' Colors are compared by ToArgb because a named Color and one rebuilt from stored values
        ' are not Equal, even when their ARGB values match.
        Assert.Equal({Color.Red.ToArgb, Color.Lime.ToArgb, Color.Yellow.ToArgb}, {f.cmdColor.BackColor.ToArgb, f.btnFontColor.BackColor.ToArgb, f.cmdPodkladBarva.BackColor.ToArgb})
        Assert.True(f.tbARBack.Checked)
        Assert.Equal({1, 1, 1}, {f.cbBasSize.SelectedIndex, f.cbSizeProc.SelectedIndex, f.cbQuality.SelectedIndex})
        Assert.Equal({"50", "40"}, {f.txtDescW.Text, f.txtDescH.Text})
    End Sub

    <Fact>
    Public Sub OProgramu()
        Dim f As Form1 = Pokracuj(slozka)
        Dim okno As About = Nothing
        ' Odpovidej hands the opened About form to the action, which keeps it in okno for the
        ' checks below.
        Odpovidej(Sub() f.mnuHelpAbout.PerformClick(), New Action(Of Form)(Sub(o) okno = o))
        Assert.Equal("ImageResizer", okno.lblName.Text)
        Assert.Equal("Verze: 1.0", okno.lblVer.Text)
        Dim copyright As String = GetType(Form1).Assembly.GetCustomAttribute(Of AssemblyCopyrightAttribute).Copyright
        Assert.NotEmpty(copyright)
        Assert.Equal(copyright, okno.lblCopy.Text)
        Assert.Equal(f.Icon.Size, okno.pic.Image.Size)
    End Sub
End Class
