Imports System.IO
Imports Microsoft.Win32

''' <summary>
''' Each test drives the trial and registration window through Spust, then checks or alters trial
''' state in registry keys and in a file whose names come from _program.P.
''' </summary>
Public Class RegisterTests
    Inherits TestProgramu

    <Fact>
    Public Sub NovaInstalaceUkazeDesetDnuAPokracovaniOtevreSlozku()
        Dim slozka As String = SlozkaSObrazky()
        Dim r As register = Spust()
        Assert.Equal("ImageResizer", r.lblName.Text)
        Assert.Equal("1.0", r.lblVer.Text)
        Assert.Equal("Zbývá 10 dnů", r.lblDay.Text)
        Assert.True(r.cmdPlay.Enabled)
        r.Close()
        ' The register window is closed first; the form from Pokracuj must then show the folder's
        ' path and list its three images.
        Dim f As Form1 = Pokracuj(slozka)
        Assert.Equal(slozka, f.stPath.Text)
        Assert.Equal(3, f.lvImage.Items.Count)
    End Sub

    <Fact>
    Public Sub DruhyStartUkazeStejneRegistracniCislo()
        Dim prvni As String = Spust().txtReg.Text
        Assert.Matches("^125\d{7}$", prvni)
        ' A second Spust must read the stored number back rather than make a new one; the pattern
        ' requires the prefix 125 followed by seven digits.
        Assert.Equal(prvni, Spust().txtReg.Text)
    End Sub

    <Fact>
    Public Sub ChybneAktivacniCisloJeOdmitnuto()
        Dim r As register = Spust()
        r.Button3.PerformClick()
        r.txtAct.Text = "1234567890"
        Assert.Equal({"Chybné aktivační číslo!"}, Odpovidej(Sub() r.btnReg.PerformClick()))
        Assert.True(r.Visible)
        Assert.Empty(Application.OpenForms.OfType(Of Form1))
    End Sub

    <Fact>
    Public Sub PoDesetiDnechPoSmazaniRegistruNeboSHodinamiVzadJeZablokovano()
        Spust().Close()
        Dim trial As RegistryKey = Registry.ClassesRoot.OpenSubKey(_program.P.reg_CR_key, True)
        ' A start date eleven days back is past the ten-day trial: 10 - 11 = -1 is shown as 0
        ' rather than as a negative count, and starting is blocked.
        trial.SetValue(_program.P.reg_var_template, Today.AddDays(-11).Ticks.ToString)
        Dim r As register = Spust()
        Assert.Equal("Zbývá 0 dnů", r.lblDay.Text)
        Assert.False(r.cmdPlay.Enabled)

        NovaInstalace()
        Spust().Close()
        ' Removing the whole key after a first run does not restart the trial; this start and the
        ' next one both stay blocked.
        Registry.ClassesRoot.DeleteSubKeyTree(_program.P.reg_CR_key)
        r = Spust()
        Assert.Equal("Zbývá 0 dnů", r.lblDay.Text)
        Assert.False(r.cmdPlay.Enabled)
        Assert.False(Spust().cmdPlay.Enabled)

        ' Dnešek před datem, které soubory naposledy zapsaly (pozice 238, 18 číslic pozpátku).
        NovaInstalace()
        Spust().Close()
        Dim zaznam As String = File.ReadAllText(_program.P.reg_file_sys)
        ' Index 237 is the 238th character; the 18 characters through index 254 are replaced by
        ' tomorrow's ticks reversed, which keeps the file length only while the tick count has 18
        ' digits.
        File.WriteAllText(_program.P.reg_file_sys, zaznam.Substring(0, 237) & StrReverse(Today.AddDays(1).Ticks.ToString) & zaznam.Substring(255))
        Assert.False(Spust().cmdPlay.Enabled)
    End Sub

    <Theory>
    <InlineData("1259999999")>
    <InlineData("1250000000")>
    Public Sub StartProjdeSKazdymRegistracnimCislem(ByVal cislo As String)
        Spust().Close()
        ' The lowest and highest seven-digit suffixes are stored directly, and each must be shown
        ' unchanged with the full ten trial days still left.
        Registry.ClassesRoot.OpenSubKey(_program.P.reg_CR_key, True).SetValue(_program.P.reg_var_gulf, cislo)
        Dim r As register = Spust()
        Assert.Equal(cislo, r.txtReg.Text)
        Assert.Equal("Zbývá 10 dnů", r.lblDay.Text)
    End Sub
End Class
