Imports System.IO

''' <summary>
''' Úlohy, které končí příkazem End (Konec, jazyk s restartem), běží v samostatném procesu programu
''' na vlastním displeji (xvfb-run) s vlastním profilem; myš ovládá xdotool jako uživatel.
''' </summary>
<Collection("Okno")>
Public Class Spusteni

    ' setsid: program (i ten, který spustí restart) má vlastní skupinu procesů P; test ukončí jen ji.
    Private Const Start As String = "setsid mono EasyElectro.exe >/dev/null 2>&1 & P=$!; sleep 14; xdotool mousemove 415 217 click 1; sleep 3; "
    Private Const Konec As String = "xdotool mousemove 42 14 click 1; sleep 1; xdotool mousemove 60 82 click 1; sleep 5; "

    ''' <summary>Spustí příkazy v novém displeji a profilu (HOME); vrátí jejich výstup.</summary>
    Private Function Spust(ByVal Home As String, ByVal Prikazy As String) As String
        Dim Adresar As String = Path.GetDirectoryName(GetType(MDIEasyElectro).Assembly.Location)
        Dim i As New ProcessStartInfo("xvfb-run", "-a -s ""-screen 0 1280x1024x24"" bash -c """ & Prikazy & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .WorkingDirectory = Adresar}
        i.EnvironmentVariables("HOME") = Home
        Dim p As Process = Process.Start(i)
        Dim Vystup As String = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return Vystup
    End Function

    Private Function Strom(ByVal Home As String) As String()
        Using f As FileStream = File.OpenRead(Path.Combine(Home, ".config/EasyElectro/Tree.cfg"))
            Dim Uzly As ArrayList = CType(New Runtime.Serialization.Formatters.Binary.BinaryFormatter().Deserialize(f), ArrayList)
            Return Uzly.Cast(Of ListViewItem)().Select(Function(u) u.Text).ToArray()
        End Using
    End Function

    ''' <summary>Konec uloží rozbalené uzly; další start je rozbalí (další Konec je tedy uloží znovu).</summary>
    <Fact>
    Public Sub Konec_ulozi_strom_a_dalsi_start_ho_obnovi()
        Dim Home As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Spust(Home, Start & "xdotool mousemove 11 65 click 1; sleep 1; " & Konec)
        Assert.Equal({"Tabulky"}, Strom(Home))
        Spust(Home, Start & Konec)
        Assert.Equal({"Tabulky"}, Strom(Home))
        Assert.Equal("0", Nastaveni(Home, "setting", "WindowState"))
    End Sub

    ''' <summary>Jazyk English uloží volbu a restartuje program, který pak běží anglicky.</summary>
    <Fact>
    Public Sub Anglictina_restartuje_program_v_anglictine()
        Dim Home As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Dim Vystup As String = Spust(Home, Start &
            "xdotool mousemove 180 11 click 1; sleep 1; xdotool mousemove 210 85; sleep 1; xdotool mousemove 420 87; sleep 0.5; " &
            "xdotool mousemove 428 131 click 1; sleep 2; xdotool mousemove 640 524 click 1; sleep 18; " &
            "xdotool search --name 'EasyElectro - Days left to activate'; kill -- -$P")
        Assert.NotEqual("", Vystup.Trim())
        Assert.Equal("en", Nastaveni(Home, "easyelectro", "UI"))
    End Sub

    ''' <summary>Hodnota z registru programu (Mono: ~/.mono/registry) v daném profilu.</summary>
    Private Function Nastaveni(ByVal Home As String, ByVal Klic As String, ByVal Nazev As String) As String
        Dim Soubor As String = Directory.GetFiles(Path.Combine(Home, ".mono/registry/CurrentUser"), "values.xml", SearchOption.AllDirectories).First(Function(s) s.EndsWith(Klic & "/values.xml"))
        Dim x As New Xml.XmlDocument
        x.Load(Soubor)
        Return x.SelectSingleNode("//value[@name='" & Nazev & "']").InnerText
    End Function

End Class
