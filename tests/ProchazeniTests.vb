Imports System.IO

''' <summary>
''' Tests folder browsing, the image preview, list navigation, rotation and sorting into orientation
''' subfolders by driving a real Form1. Each test begins with a fresh install from TestProgramu and
''' starts the program through Pokracuj, usually with its own image folder saved as LastPath.
''' Controls are worked through PerformClick, or through Vyvolej where a control event is needed,
''' and modal dialogs are answered by Odpovidej or Dobehni. Checks read label texts, list contents,
''' registry settings through Nastaveni, and the files left on disk.
''' </summary>
Public Class ProchazeniTests
    Inherits TestProgramu

    ''' <summary>
    ''' Runs for each test instance after the base constructor's fresh install, so no test sees
    ''' files that another test rotated or moved.
    ''' </summary>
    Private ReadOnly slozka As String = SlozkaSObrazky()

    Private Shared Function Texty(ByVal seznam As ListView) As String()
        ' Ordinal sorting makes assertions independent of list order and puts ".." before any
        ' letter.
        Return seznam.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(t) t, StringComparer.Ordinal).ToArray
    End Function

    Private Shared Sub Otevri(ByVal f As Form1, ByVal nazev As String, ByVal e As EventArgs)
        f.lv.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = nazev).Focused = True
        ' Key arguments raise KeyDown, anything else raises DoubleClick, so both ways of opening
        ' an item get tested.
        If TypeOf e Is KeyEventArgs Then Vyvolej(f.lv, "KeyDown", e) Else Vyvolej(f.lv, "DoubleClick", e)
    End Sub

    <Fact>
    Public Sub PodslozkaANahoruSOznacenouOpustenouSlozkou()
        ' The trailing separator is trimmed so GetDirectoryName yields the parent and not the
        ' folder itself, then added back to match how the program stores paths.
        Dim rodic As String = Path.GetDirectoryName(slozka.TrimEnd(Path.DirectorySeparatorChar)) & Path.DirectorySeparatorChar
        Dim f As Form1 = Pokracuj(rodic)
        Otevri(f, "fotky", EventArgs.Empty)
        Assert.Equal({"..", "sub"}, Texty(f.lv))
        Assert.Equal({"land.jpg", "port.png", "sq.bmp"}, Texty(f.lvImage))
        Assert.Equal(slozka, Nastaveni("LastPath"))
        ' The folder count includes ".." along with sub.
        Assert.Equal("2 složky", f.lblFolderCount.Text)
        Assert.Equal("3 soubory", f.lblFilesCount.Text)

        Otevri(f, "sub", New KeyEventArgs(Keys.Enter))
        Assert.Equal("Žádné soubory", f.lblFilesCount.Text)
        Otevri(f, "..", New KeyEventArgs(Keys.Enter))
        ' The first ".." returns from sub to fotky, and the second reaches the parent, where the
        ' folder just left must be selected.
        Otevri(f, "..", EventArgs.Empty)
        Assert.Equal(rodic, f.stPath.Text)
        Assert.True(f.lv.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "fotky").Selected)
    End Sub

    <Fact>
    Public Sub PrvniStartBezUlozeneSlozkyOtevreKoren()
        ' With no LastPath stored, no message may appear, and the root of the temp drive is shown
        ' without "..".
        Assert.Empty(Odpovidej(Sub() Pokracuj()))
        Dim f As Form1 = Application.OpenForms.OfType(Of Form1).Single
        Assert.Equal(Path.GetPathRoot(slozka), f.stPath.Text)
        Assert.DoesNotContain("..", Texty(f.lv))
        Assert.NotEmpty(Texty(f.lv))
    End Sub

    <Fact>
    Public Sub NahledUkazeObrazekAJehoUdaje()
        Dim f As Form1 = Pokracuj(slozka)
        Assert.Equal(f.lvImage.Items(0).Text, f.lblInfo.Text)
        Assert.EndsWith(" px", f.lblInfoDim.Text)
        Dim land As ListViewItem = f.lvImage.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "land.jpg")
        land.Focused = True : land.Selected = True
        Vyvolej(f.lvImage, "Click", EventArgs.Empty)
        Dim soubor As New FileInfo(slozka & "land.jpg")
        Assert.Equal("land.jpg", f.lblInfo.Text)
        Assert.Equal("400 x 300 px", f.lblInfoDim.Text)
        ' The expected text follows fsize, which gives kilobytes rounded to two places for a file
        ' between 1 and 1024 kB.
        Assert.Equal(Math.Round(soubor.Length / 1024, 2) & " kB", f.lblInfoSize.Text)
        Assert.Equal(soubor.CreationTime.ToString("d.M.yyyy HH:mm"), f.lblInfoCreated.Text)
        ' The 400x300 image keeps its 4:3 ratio in the 200x150 preview.
        Assert.Equal(New Size(200, 150), f.picPreview.Image.Size)
    End Sub

    <Fact>
    Public Sub VlevoVpravoAObnoveni()
        Dim f As Form1 = Pokracuj(slozka)
        f.tbRight.PerformClick()
        Assert.Equal(1, f.lvImage.FocusedItem.Index)
        Assert.True(f.lvImage.Items(1).Selected)
        Assert.Equal(f.lvImage.Items(1).Text, f.lblInfo.Text)
        f.tbLeft.PerformClick()
        Assert.Equal(0, f.lvImage.FocusedItem.Index)
        Assert.Equal(f.lvImage.Items(0).Text, f.lblInfo.Text)

        Obrazek(slozka & "novy.gif", 10, 10, Imaging.ImageFormat.Gif)
        f.tbRefresh.PerformClick()
        Assert.Equal("4 soubory", f.lblFilesCount.Text)
    End Sub

    <Fact>
    Public Sub OtoceniPrepiseSouborAPosuneSePodleNastaveni()
        Dim f As Form1 = Pokracuj(slozka)
        ' Reads the full path at call time, and the assertions below rely on that.
        Dim polozka = Function(i As Integer) f.lvImage.Items(i).Name
        f.tbARNot.PerformClick()
        Assert.Equal(0, Nastaveni("AfterRotating"))
        Dim puvodni As Size = Rozmer(polozka(0))
        f.tsRotRight.PerformClick()
        ' A quarter turn swaps width and height, and with AfterRotating 0 the focus stays on the
        ' first item.
        Assert.Equal(New Size(puvodni.Height, puvodni.Width), Rozmer(polozka(0)))
        Assert.Equal(0, f.lvImage.FocusedItem.Index)
        f.tsRotLeft.PerformClick()
        Assert.Equal(puvodni, Rozmer(polozka(0)))

        f.tbARFront.PerformClick()
        f.tsRotLeft.PerformClick()
        ' With the forward setting, rotating moves the focus from item 0 to item 1.
        Assert.Equal(1, f.lvImage.FocusedItem.Index)
        f.tbARBack.PerformClick()
        Assert.Equal(1, Nastaveni("AfterRotating"))
        f.tsRotRight.PerformClick()
        Assert.Equal(0, f.lvImage.FocusedItem.Index)
        For Each i As ListViewItem In f.lvImage.Items
            Using b As New Bitmap(i.Name)
                Assert.Equal(Imaging.ImageFormat.Jpeg.Guid, b.RawFormat.Guid)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub RozrazeniNaVyskuANaSirku()
        Dim f As Form1 = Pokracuj(slozka)
        ' Wide land.jpg goes to "Na šířku", tall port.png to "Na výšku", and the square image
        ' stays in the list.
        Dobehni(f, AddressOf f.tbOnWdtHgt.PerformClick)
        Assert.True(File.Exists(slozka & "Na šířku" & Path.DirectorySeparatorChar & "land.jpg"))
        Assert.True(File.Exists(slozka & "Na výšku" & Path.DirectorySeparatorChar & "port.png"))
        Assert.Equal({"sq.bmp"}, Texty(f.lvImage))

        ' This new land.jpg clashes with the one already sorted, so the next run asks about
        ' overwriting.
        Obrazek(slozka & "land.jpg", 40, 30, Imaging.ImageFormat.Jpeg)
        f.tbRefresh.PerformClick()
        ' Cancel only reports the clash and moves nothing.
        Dim zpravy As List(Of String) = Odpovidej(Sub() f.tbOnWdtHgt.PerformClick(), DialogResult.Cancel)
        Assert.StartsWith("Ve složce miniatury 1 soubor již existuje.", zpravy.Single)
        Assert.True(File.Exists(slozka & "land.jpg"))
        Obrazek(slozka & "novy.png", 30, 50, Imaging.ImageFormat.Png)
        f.tbRefresh.PerformClick()
        Dobehni(f, AddressOf f.tbOnWdtHgt.PerformClick, DialogResult.Yes)
        Assert.False(File.Exists(slozka & "land.jpg"))
        Assert.True(File.Exists(slozka & "Na výšku" & Path.DirectorySeparatorChar & "novy.png"))
        ' The earlier sorted copy was overwritten by the 40x30 image.
        Assert.Equal(New Size(40, 30), Rozmer(slozka & "Na šířku" & Path.DirectorySeparatorChar & "land.jpg"))
    End Sub
End Class
