Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32

''' <summary>Každý test začíná novou instalací a zavře po sobě okna programu.</summary>
Public MustInherit Class TestProgramu
    Implements IDisposable

    Protected Sub New()
        NovaInstalace()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList : f.Dispose() : Next
    End Sub
End Class

''' <summary>
''' Kroky, které testy sdílejí: nová instalace, start programu tak, jak ho spojí My.MyApplication,
''' odpovědi na modální okna a složka s obrázky.
''' </summary>
Module Pomocnik
    Public Const KlicProgramu As String = "Software\Drametor\ImageResizer"

    Public Sub NovaInstalace()
        Registry.ClassesRoot.DeleteSubKeyTree(_program.P.reg_CR_key, False)
        Registry.LocalMachine.DeleteSubKeyTree("Software\Drametor", False)
        If _program.P.reg_file_sys <> "" Then File.Delete(_program.P.reg_file_sys) : File.Delete(_program.P.reg_file_prg)
    End Sub

    ''' <summary>Start jako nový proces: moduly bez stavu z minulého běhu, pak dialog register.</summary>
    Public Function Spust() As register
        _program.reg_act = False : _program.reg_blok = False
        Dim r As New register
        r.Show()
        Application.DoEvents()
        Return r
    End Function

    ''' <summary>Start a "Pokračovat"; slozka se předem uloží jako LastPath.</summary>
    Public Function Pokracuj(Optional ByVal slozka As String = Nothing) As Form1
        If slozka IsNot Nothing Then Registry.LocalMachine.CreateSubKey(KlicProgramu).SetValue("LastPath", slozka)
        Spust().cmdPlay.PerformClick()
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of Form1).Single
    End Function

    Public Function Nastaveni(ByVal nazev As String) As Object
        Return Registry.LocalMachine.OpenSubKey(KlicProgramu).GetValue(nazev)
    End Function

    ''' <summary>
    ''' Provede akci a po řadě odpoví na modální okna, která otevře: DialogResult tlačítkem, text
    ''' zapsáním do pole a OK, akce nad otevřeným oknem a OK, bez odpovědi OK. Vrátí texty zobrazených zpráv.
    ''' </summary>
    Public Function Odpovidej(ByVal akce As Action, ByVal ParamArray odpovedi() As Object) As List(Of String)
        Dim zpravy As New List(Of String), fronta As New Queue(Of Object)(odpovedi)
        Dim t As New Timer With {.Interval = 30}, odpovezeno As New HashSet(Of Form)
        AddHandler t.Tick, Sub()
                               odpovezeno.RemoveWhere(Function(o) Not o.Visible)
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                   If f.Modal AndAlso f.Visible AndAlso odpovezeno.Add(f) Then
                                       Dim text = f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                       If text IsNot Nothing Then zpravy.Add(text.GetValue(f))
                                       Dim odpoved As Object = If(fronta.Count > 0, fronta.Dequeue, DialogResult.OK)
                                       If TypeOf odpoved Is Action(Of Form) Then DirectCast(odpoved, Action(Of Form))(f) : odpoved = DialogResult.OK
                                       If TypeOf odpoved Is String Then f.Controls.OfType(Of TextBox).First.Text = odpoved : odpoved = DialogResult.OK
                                       f.DialogResult = DialogResult.None : f.DialogResult = odpoved
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            akce()
        Finally
            t.Dispose()
        End Try
        Return zpravy
    End Function

    ''' <summary>Spustí dávku nebo rozřazení a čeká, až doběhne ("Spustit" se vrátí); odpovědi jako Odpovidej.</summary>
    Public Function Dobehni(ByVal f As Form1, ByVal spust As Action, ByVal ParamArray odpovedi() As Object) As List(Of String)
        Return Odpovidej(Sub()
                             spust()
                             Cekej(Function() f.cmdPlay.Text = "Spustit")
                         End Sub, odpovedi)
    End Function

    Public Sub Cekej(ByVal podminka As Func(Of Boolean), Optional ByVal sekundy As Integer = 30)
        Dim konec As Date = Now.AddSeconds(sekundy)
        Do Until podminka() OrElse Now > konec
            Application.DoEvents() : Threading.Thread.Sleep(5)
        Loop
    End Sub

    ''' <summary>Volá chráněnou metodu On&lt;udalost&gt; prvku, jako by událost přišla od uživatele.</summary>
    Public Sub Vyvolej(ByVal prvek As Object, ByVal udalost As String, ByVal e As EventArgs)
        prvek.GetType.GetMethod("On" & udalost, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType}, Nothing).Invoke(prvek, {e})
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Nová složka fotky v nové složce (cesty končí oddělovačem, jak je program ukládá) s land.jpg
    ''' 400x300, port.png 300x500, sq.bmp 200x200, readme.txt a podsložkou sub.
    ''' </summary>
    Public Function SlozkaSObrazky() As String
        Dim s As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString, "fotky") & Path.DirectorySeparatorChar
        Directory.CreateDirectory(s & "sub")
        Obrazek(s & "land.jpg", 400, 300, Imaging.ImageFormat.Jpeg)
        Obrazek(s & "port.png", 300, 500, Imaging.ImageFormat.Png)
        Obrazek(s & "sq.bmp", 200, 200, Imaging.ImageFormat.Bmp)
        File.WriteAllText(s & "readme.txt", "text")
        Return s
    End Function

    Public Sub Obrazek(ByVal soubor As String, ByVal w As Integer, ByVal h As Integer, ByVal format As Imaging.ImageFormat)
        Using b As New Bitmap(w, h), g As Graphics = Graphics.FromImage(b)
            g.Clear(Color.Blue)
            b.Save(soubor, format)
        End Using
    End Sub

    Public Function Rozmer(ByVal soubor As String) As Size
        Using b As New Bitmap(soubor)
            Return b.Size
        End Using
    End Function
End Module
