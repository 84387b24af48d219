Imports Microsoft.Win32
Imports System.Net
Imports System.IO
Imports System.IO.IsolatedStorage
Imports System.Text
Imports System.Security.Cryptography

Module Module1

    Public AppPath As String = My.Application.Info.DirectoryPath
    Public AllUsersPath As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData)
    Public SystemRoot As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.System)
    Public UserAppPath As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\EasyElectro"
    Public AppProductName As String = My.Application.Info.ProductName
    Public AppVerze As String = CStr(My.Application.Info.Version.Major) & "." & CStr(My.Application.Info.Version.Minor) & "." & CStr(My.Application.Info.Version.Build) & "." & CStr(My.Application.Info.Version.Revision)
    Public LangFile As String
    Public Language As String
    Public SW As Byte
    Public Desetiny As String
    Public VeliskostFontNadpis As Integer = 18
    Public PI As Double = 3.14159265358979
    Public UbytekDiody = 0.8
    Public Delay As Integer = 300
    Public Function GetTickCount() As Integer
        Return Environment.TickCount
    End Function
    Public t30 As Integer
    Public tp As Integer = 30
    Public Kill As Byte
    Public UrlReg As String = "http://www.solsara.example/eshop.html"
    Public UrlWWW As String = "http://www.solsara.example"
    Public UrlDownload As String = "http://www.solsara.example/files"
    Public Email As String = "easyelectro@solsara.example"
    Public UpdateFile As String = "http://www.solsara.example/CurrentVersion.dat"

    Public tLeft As Integer = 50
    Public tTop As Integer = 50
    Public tRight As Integer = 50
    Public tbottom As Integer = 50

    Public Cerna As Color = Color.Black
    Public Hneda As Color = Color.Chocolate
    Public Cervena As Color = Color.Red
    Public Oranzova As Color = Color.Orange
    Public Zluta As Color = Color.Yellow
    Public Zelena As Color = Color.MediumSeaGreen
    Public Modra As Color = Color.CornflowerBlue
    Public Fialova As Color = Color.Violet
    Public Seda As Color = Color.LightGray
    Public Bila As Color = Color.White
    Public Zlata As Color = Color.Gold
    Public Stribrna As Color = Color.Silver

    Private Const ISOLATED_FILE_NAME As String = "MELifile.xid"
    Private isoStore As System.IO.IsolatedStorage.IsolatedStorageFile = IsolatedStorageFile.GetStore(IsolatedStorageScope.Assembly Or IsolatedStorageScope.Machine, Nothing, Nothing)
    Private ReadOnly key As Byte() = {&H1, &H2, &H3, &H4, &H5,
    &H6, &H7, &H8, &H9, &HA, &HB, &HC, &HD, &HE, &HF,
    &H10, &H11, &H12, &H13, &H14, &H15, &H16, &H17, &H18}
    Private ReadOnly iv As Byte() = {&H1, &H2, &H3, &H4, &H5,
    &H6, &H7, &H8}
    Public des As New cTripleDES(key, iv)

    Public Sub Main()
        KontrolaSouboru()
        Dim UI As String
        With Splash.Progress
            .Value = .Value + 1
        End With
        System.Threading.Thread.Sleep(Delay)
        If File.Exists(AppPath & "Licence.txt") = False Then
            SW = 0
        Else
            SetSW()
        End If
        With Splash.Progress
            .Value = .Value + 1
        End With
        System.Threading.Thread.Sleep(Delay)
        MDIEasyElectro.NastavNody()
        With Splash.Progress
            .Value = .Value + 1
        End With
        System.Threading.Thread.Sleep(Delay)
        UI = ReadSetting("Setting", "Config")
        If UI <> "1" Then CreateSetting()
        With Splash.Progress
            .Value = .Value + 1
        End With
        System.Threading.Thread.Sleep(Delay)
        If Directory.Exists(UserAppPath) = False Then
            Directory.CreateDirectory(UserAppPath)
        End If
        With Splash.Progress
            .Value = .Value + 1
        End With
        System.Threading.Thread.Sleep(Delay)
        MDIEasyElectro.Preklad()
        With Splash.Progress
            .Value = .Value + 1
        End With
        System.Threading.Thread.Sleep(Delay)
    End Sub

    Public Sub LanguageSetting()
        Dim UI As String
        If Right(AppPath, 1) <> "\" Then AppPath = AppPath & "\"
        UI = ReadSetting("", "UI")
        If UI = "" Then
            Dim defaultCulture As Globalization.CultureInfo = My.Application.UICulture
            SaveSetting("", "UI", defaultCulture.ToString)
            UI = defaultCulture.ToString
        End If
        If Mid(UI, 1, 2) = "cs" Then
            LangFile = AppPath & "Languages\Czech.lng"
            Language = "Česky"
        End If
        If Mid(UI, 1, 2) = "sk" Then
            LangFile = AppPath & "Languages\Slovak.lng"
            Language = "Slovensky"
        End If
        If Mid(UI, 1, 2) = "en" Then
            LangFile = AppPath & "Languages\English.lng"
            Language = "English"
            UrlReg = "http://www.solsara.example/lang1/eshop.html"
        End If
        If File.Exists(AppPath & "Languages\Slovak.lng") = False Then MDIEasyElectro.mnuLngEn.Enabled = False
        If File.Exists(AppPath & "Languages\English.lng") = False Then MDIEasyElectro.mnuLngEn.Enabled = False
    End Sub

    Public Function Translate(ByVal Element As String, ByVal Vychozi As String) As String
        Try
            Dim mXMLDoc As New System.Xml.XmlDocument
            mXMLDoc.Load(LangFile)
            Dim mNode As System.Xml.XmlNode
            mNode = mXMLDoc.SelectSingleNode(Element)
            Translate = mNode.InnerText
            Return Translate
        Catch
            Translate = Vychozi
            Return Translate
        End Try
    End Function

    'Zapis nastaveni do registru
    Public Sub SaveSetting(ByVal mKey As String, ByVal mName As String, ByVal mValue As String)
        Dim Locale As String = Language & "/" & "Global" & "/"
        Dim rkApp As RegistryKey
        Try
            rkApp = _
            Registry.CurrentUser.OpenSubKey("Software\SOLSARA Software\EasyElectro\" & mKey, True)
            If rkApp Is Nothing Then _
            Registry.CurrentUser.CreateSubKey("Software\SOLSARA Software\EasyElectro\" & mKey) Else rkApp.Close()
        Catch ex As Exception
            MessageBox.Show(Translate(Locale & "Error01", "Chyba při zápisu do registru") & ":" & vbCrLf _
            & ex.Message, AppProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        rkApp = Registry.CurrentUser.OpenSubKey("Software\SOLSARA Software\EasyElectro\" & mKey, True)
        rkApp.SetValue(mName, mValue)
        rkApp.Close()
    End Sub

    'Cteni nastaveni z registru
    Public Function ReadSetting(ByVal mKey As String, ByVal mName As String)
        Dim rkApp As RegistryKey
        Dim Temp As String
        Try
            rkApp = _
            Registry.CurrentUser.OpenSubKey("Software\SOLSARA Software\EasyElectro\" & mKey, True)
            Temp = rkApp.GetValue(mName)
            ReadSetting = Temp
        Catch
            Temp = String.Empty
            ReadSetting = Temp
        End Try
    End Function

    'Zapis systemoveho nastaveni do registru
    Public Sub SaveSettingSystem(ByVal mKey As String, ByVal mName As String, ByVal mValue As String)
        Dim Locale As String = Language & "/" & "Global" & "/"
        Dim rkApp As RegistryKey
        Try
            rkApp = _
            Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Ext\Settings\" & mKey, True)
            If rkApp Is Nothing Then _
            Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Ext\Settings\" & mKey) Else rkApp.Close()
        Catch ex As Exception
            MessageBox.Show(Translate(Locale & "Error01", "Chyba při zápisu do registru") & ":" & vbCrLf _
            & ex.Message, AppProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        rkApp = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Ext\Settings\" & mKey, True)
        rkApp.SetValue(mName, mValue)
        rkApp.Close()
    End Sub

    'Cteni nastaveni z registru
    Public Function ReadSettingSystem(ByVal mKey As String, ByVal mName As String)
        Dim rkApp As RegistryKey
        Dim Temp As String
        Try
            rkApp = _
            Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Ext\Settings\" & mKey, True)
            Temp = rkApp.GetValue(mName)
            ReadSettingSystem = Temp
        Catch
            Temp = String.Empty
            ReadSettingSystem = Temp
        End Try
    End Function

    'Zapis standardniho nastaveni configu
    Public Sub CreateSetting()
        SaveSetting("Setting", "Config", "1")
        SaveSetting("Setting", "SplitterBar", "250")
        SaveSetting("Setting", "WindowState", "0")
        SaveSetting("Setting", "Width", "800")
        SaveSetting("Setting", "Height", "600")
        SaveSetting("Setting", "Desetiny", "2")
        SaveSetting("Setting", "Warning", "0")
        SaveSetting("Setting\Tabulky_Jadra", "TabPage", "0")
        SaveSetting("Setting\Tabulky_Diody", "TabPage", "0")
        SaveSetting("Setting\Tabulky_Rady", "TabPage", "0")
        SaveSetting("Setting\Tabulky_Tranzistory", "TabPage", "0")
        SaveSetting("Setting\Prevody_Prumer", "Action", "1")
        SaveSetting("Setting\Prevody_Teplota", "Action", "1")
        SaveSetting("Setting\Prevody_BKCivka", "TabPage", "0")
        SaveSetting("Setting\Prevody_BKRezistor", "TabPage", "0")
        SaveSetting("Setting\Prevody_CKKeram", "TabPage", "0")
        SaveSetting("Setting\Veliciny_Prace", "TabPage", "0")
        SaveSetting("Setting\Veliciny_Prace", "Action", "1")
        SaveSetting("Setting\Veliciny_Prace", "Price", Format(4.3, "0.00"))
        SaveSetting("Setting\Veliciny_Energie", "TabPage", "0")
        SaveSetting("Setting\Veliciny_Energie", "Action", "1")
        SaveSetting("Setting\Veliciny_Energie", "Action2", "1")
        SaveSetting("Setting\Veliciny_Frekvence", "Action", "1")
        SaveSetting("Setting\Veliciny_Indukce", "TabPage", "0")
        SaveSetting("Setting\Veliciny_Indukce", "Action", "1")
        SaveSetting("Setting\Veliciny_Indukce", "Action2", "1")
        SaveSetting("Setting\Veliciny_Indukce", "Action3", "1")
        SaveSetting("Setting\Veliciny_Intenzita", "Action", "1")
        SaveSetting("Setting\Veliciny_Kapacita", "TabPage", "0")
        SaveSetting("Setting\Veliciny_Kapacita", "Action2", "1")
        SaveSetting("Setting\Veliciny_UIR", "Action", "1")
        SaveSetting("Setting\Veliciny_UIR", "Action2", "2")
        SaveSetting("Setting\Veliciny_JalovyOdpor", "TabPage", "0")
        SaveSetting("Setting\Veliciny_JalovyOdpor", "Action", "1")
        SaveSetting("Setting\Veliciny_JalovyOdpor", "Action2", "1")
        SaveSetting("Setting\Veliciny_RLC", "TabPage", "0")
        SaveSetting("Setting\Veliciny_RLC", "Action", "1")
        SaveSetting("Setting\Veliciny_RLC", "Action2", "1")
        SaveSetting("Setting\Veliciny_RLC", "Action3", "1")
        SaveSetting("Setting\Veliciny_Rezonance", "Action", "1")
        SaveSetting("Setting\Veliciny_StrUIR", "TabPage", "0")
        SaveSetting("Setting\Veliciny_StrUIR", "Action", "1")
        SaveSetting("Setting\Veliciny_StrUIR", "Action2", "1")
        SaveSetting("Setting\Veliciny_Razeni", "TabPage", "0")
        SaveSetting("Setting\Veliciny_Razeni", "Action", "1")
        SaveSetting("Setting\Veliciny_Razeni", "Action2", "1")
        SaveSetting("Setting\Veliciny_Razeni", "Action3", "1")
        SaveSetting("Setting\Veliciny_Utlum", "Action", "1")
        SaveSetting("Setting\Veliciny_Vodice", "TabPage", "0")
        SaveSetting("Setting\Veliciny_Vodice", "Action", "1")
        SaveSetting("Setting\Veliciny_Vodice", "Density", "2,5")
        SaveSetting("Setting\Zapojeni_555", "TabPage", "0")
        SaveSetting("Setting\Zapojeni_555", "Action", "1")
        SaveSetting("Setting\Zapojeni_Delice", "TabPage", "0")
        SaveSetting("Setting\Zapojeni_Delice", "Action", "1")
        SaveSetting("Setting\Zapojeni_Delice", "Action2", "1")
        SaveSetting("Setting\Zapojeni_PredRezistory", "TabPage", "0")
        SaveSetting("Setting\Zapojeni_PredRezistory", "Action", "1")
        SaveSetting("Setting\Zapojeni_PredRezistory", "LEDR_U", "1,8")
        SaveSetting("Setting\Zapojeni_PredRezistory", "LEDR_I", "10")
        SaveSetting("Setting\Zapojeni_PredRezistory", "LEDY_U", "2,0")
        SaveSetting("Setting\Zapojeni_PredRezistory", "LEDY_I", "10")
        SaveSetting("Setting\Zapojeni_PredRezistory", "LEDG_U", "2,1")
        SaveSetting("Setting\Zapojeni_PredRezistory", "LEDG_I", "10")
        SaveSetting("Setting\Zapojeni_PredRezistory", "LEDO_U", "2,1")
        SaveSetting("Setting\Zapojeni_PredRezistory", "LEDO_I", "10")
        SaveSetting("Setting\Zapojeni_PredRezistory", "LEDB_U", "3,5")
        SaveSetting("Setting\Zapojeni_PredRezistory", "LEDB_I", "20")
        SaveSetting("Setting\Zapojeni_PredRezistory", "LEDW_U", "3,5")
        SaveSetting("Setting\Zapojeni_PredRezistory", "LEDW_I", "20")
        SaveSetting("Setting\Zapojeni_Repro", "TabPage", "0")
        SaveSetting("Setting\Zapojeni_Rozsahy", "TabPage", "0")
        SaveSetting("Setting\Zapojeni_Usmernovace", "TabPage", "0")
        SaveSetting("Setting\Zapojeni_Usmernovace", "Action", "1")
        SaveSetting("Setting\Zapojeni_Usmernovace", "Action2", "1")
        SaveSetting("Setting\Zapojeni_Usmernovace", "Action3", "1")
        SaveSetting("Setting\Zapojeni_Usmernovace", "Action4", "1")
        SaveSetting("Setting\Zapojeni_Usmernovace", "Check01", "0")
        SaveSetting("Setting\Zapojeni_Usmernovace", "Check02", "0")
        SaveSetting("Setting\Zapojeni_Usmernovace", "Check101", "0")
        SaveSetting("Setting\Zapojeni_Usmernovace", "Check102", "0")
        SaveSetting("Setting\Zapojeni_Usmernovace", "Check201", "0")
        SaveSetting("Setting\Zapojeni_Usmernovace", "Check202", "0")
        SaveSetting("Setting\Zapojeni_Usmernovace", "Check301", "0")
        SaveSetting("Setting\Zapojeni_Usmernovace", "Check302", "0")
        SaveSetting("Setting\Zapojeni_Usmernovace", "UPrim", "230")
        SaveSetting("Setting\Zapojeni_Usmernovace", "UTr", "80")
        SaveSetting("Setting\Zapojeni_Usmernovace", "UPrim2", "230")
        SaveSetting("Setting\Zapojeni_Usmernovace", "UTr2", "80")
        SaveSetting("Setting\Zapojeni_Usmernovace", "UPrim3", "230")
        SaveSetting("Setting\Zapojeni_Usmernovace", "UTr3", "80")
        SaveSetting("Setting\Zapojeni_Usmernovace", "UPrim4", "230")
        SaveSetting("Setting\Zapojeni_Usmernovace", "UTr4", "80")
        SaveSetting("Setting\Zapojeni_Stabilizator", "TabPage", "0")
        SaveSetting("Setting\Ostatni_Chladice", "TabPage", "0")
        SaveSetting("Setting\Ostatni_Chladice", "Check01", "1")
        SaveSetting("Setting\Ostatni_Baterie", "TabPage", "0")
        SaveSetting("Setting\Ostatni_Baterie", "Action", "1")
        SaveSetting("Setting\Ostatni_Baterie", "Action2", "1")
        SaveSetting("Setting\Ostatni_Baterie", "StdTime", "15")
        SaveSetting("Setting\Ostatni_Odstup", "Action", "1")
        SaveSetting("Setting\Ostatni_Trafo", "TabPage", "0")
        SaveSetting("Setting\Ostatni_Trafo", "Action", "1")
        SaveSetting("Setting\Ostatni_Trafo", "Check01", "0")
        SaveSetting("Setting\Ostatni_Trafo", "UPrim", "230")
        SaveSetting("Setting\Ostatni_Trafo", "UTr", "80")
        SaveSetting("Setting\Ostatni_Trafo", "UPrim2", "230")
        SaveSetting("Setting\Ostatni_Trafo", "UTr2", "80")
        SaveSetting("Setting\Ostatni_Hledani", "TabPage", "0")
        SaveSetting("Setting\Ostatni_Hledani", "Automat", "2")
        SaveSetting("Setting\Ostatni_Hledani", "Rada", "3")
    End Sub

    'Standardni chyba
    Public Sub StandardChyba()
        Dim Locale As String = Language & "/" & "Global" & "/"
        MessageBox.Show(Translate(Locale & "ErrNumber", "Číslo chyby") & ": " & Err().Number & vbCrLf _
         & Translate(Locale & "ErrDescr", "Popis chyby") & ": " & Err().Description, _
         Translate(Locale & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    'PrevJednotek
    Public Sub PrevJednotek(ByRef Hodnota As Double, ByRef Nasobek As String, ByVal Min As Byte, ByVal Max As Byte)
        Dim I As Byte
        If Nasobek = "p" Then I = 0
        If Nasobek = "n" Then I = 1
        If Nasobek = "u" Then I = 2
        If Nasobek = "m" Then I = 3
        If Nasobek = "" Then I = 4
        If Nasobek = "K" Then I = 5
        If Nasobek = "M" Then I = 6
        If Nasobek = "G" Then I = 7
        If Nasobek = "T" Then I = 8
        If SW <> 0 Then
            If I >= Min And I < Max And Hodnota > 1000 Then
                Do
                    Hodnota = CDbl(CStr(Hodnota / 1000))
                    I = I + 1
                    If I = Max Then Exit Do
                Loop Until Hodnota <= 1000
            ElseIf I < Min And Hodnota > 1000 Then
                Do
                    Hodnota = CDbl(CStr(Hodnota / 1000))
                    I = I + 1
                    If I = Max Then Exit Do
                Loop Until Hodnota <= 1000 And I >= Min
            ElseIf I < Min And Hodnota < 1000 Then
                Do
                    Hodnota = CDbl(CStr(Hodnota / 1000))
                    I = I + 1
                Loop Until I = Min
            ElseIf I > Min And I <= Max And Hodnota < 1 Then
                Do
                    Hodnota = CDbl(CStr(Hodnota * 1000))
                    I = I - 1
                    If I = Min Then Exit Do
                Loop Until Hodnota > 1
            ElseIf I > Max And Hodnota > 1 Then
                Do
                    Hodnota = CDbl(CStr(Hodnota * 1000))
                    I = I - 1
                Loop Until I = Max
            ElseIf I > Max And Hodnota < 1 Then
                Do
                    Hodnota = CDbl(CStr(Hodnota * 1000))
                    I = I - 1
                    If I = Min Then Exit Do
                Loop Until Hodnota > 1 And I <= Max
            End If
            If I >= Min And I < Max And Hodnota = 1000 Then
                Hodnota = CDbl(CStr(Hodnota / 1000))
                I = I + 1
            ElseIf I < Min And Hodnota = 1000 Then
                Do
                    Hodnota = CDbl(CStr(Hodnota / 1000))
                    I = I + 1
                Loop Until I = Min
            End If
        End If
        Nasobek = I
    End Sub

    'Tisk skupiny zadání nebo výsledku: nadpis skupiny a viditelné InputBoxy (popis, hodnota, jednotka)
    Public Sub TiskSkupiny(ByVal g As Graphics, ByVal Skupina As GroupBox, ByRef Y As Integer, ByVal X1 As Integer, _
    ByVal X2 As Integer, ByVal headerFont As Font, ByVal itemFont As Font)
        g.DrawString(Skupina.Text, headerFont, Brushes.Black, X1, Y)
        Y += itemFont.Height + 10
        For Each Radek As InputBox In Skupina.Controls.OfType(Of InputBox)().Where(Function(b) b.Visible).OrderBy(Function(b) b.Top)
            Dim Hodnota As String
            If Radek.Vysledek.Visible Then
                Hodnota = Radek.Vysledek.Text
            ElseIf Radek.PopisVyber.Visible Then
                Hodnota = Radek.PopisVyber.Text
            Else
                Hodnota = Radek.TextBox.Text
            End If
            If Radek.JednotkaCombo.Visible Then
                Hodnota = Hodnota & " " & Radek.JednotkaCombo.Text
            ElseIf Radek.Jednotka.Visible Then
                Hodnota = Hodnota & " " & Radek.Jednotka.Text
            End If
            g.DrawString(Radek.Popis.Text & ":   " & Hodnota, itemFont, Brushes.Black, X2, Y)
            Y += itemFont.Height
        Next
        Y += 20
    End Sub

    'PrevCasu
    Public Sub PrevTime(ByRef CasZdroj As Integer, ByRef CasDen As Integer, ByRef CasHodina As Integer, ByRef CasMinuta As Integer, ByRef CasSekunda As Integer)
        On Error Resume Next
        If CasZdroj <= 60 Then
            CasDen = 0
            CasHodina = 0
            CasMinuta = 0
            CasSekunda = CasZdroj
        ElseIf CasZdroj > 60 And CasZdroj <= 3600 Then
            CasDen = 0
            CasHodina = 0
            CasMinuta = Int(CasZdroj / 60)
            CasSekunda = CasZdroj - (CasMinuta * 60)
        ElseIf CasZdroj > 3600 And CasZdroj <= 86400 Then
            CasDen = 0
            CasHodina = Int(CasZdroj / 3600)
            CasMinuta = Int((CasZdroj - (CasHodina * 3600)) / 60)
            CasSekunda = CasZdroj - (CasHodina * 3600) - (CasMinuta * 60)
        ElseIf CasZdroj > 86400 Then
            CasDen = Int(CasZdroj / 86400)
            CasHodina = Int((CasZdroj - (CasDen * 86400)) / 3600)
            CasMinuta = Int((CasZdroj - (CasDen * 86400) - (CasHodina * 3600)) / 60)
            CasSekunda = CasZdroj - (CasDen * 86400) - (CasHodina * 3600) - (CasMinuta * 60)
        End If
    End Sub

    'Restart aplikace
    Public Sub RestartApp()
        Process.Start(Application.ExecutablePath)
        End
    End Sub

    'Test pritomnosti souboru
    Public Sub KontrolaSouboru()
        Dim Locale As String = Language & "/" & "Global" & "/"
        If File.Exists(AppPath & "EERegman.lic") = False Then
            MessageBox.Show(Translate(Locale & "LostFile01", "Soubor") & " EERegman.lic " & Translate(Locale & "LostFile02", "chybí") & ". " & _
            Translate(Locale & "AppReinst", "Přeinstalujte aplikaci") & "." & Chr(&HD) & Translate(Locale & "AppEnd", "Aplikace bude ukončena") & ".", _
            Translate(Locale & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End If
    End Sub
    'Test na tpe licence
    Public Sub SetSW()
        Dim Temp As String
        Dim FI As FileStream
        Dim SR As StreamReader
        FI = New FileStream(AppPath & "Licence.txt", FileMode.Open, FileAccess.Read)
        SR = New StreamReader(FI)
        Try
            Temp = SR.ReadLine()
            SR.Close()
        Catch
            SR.Close()
        End Try
        If SW2(Temp) = True Then
            SW = 1
        Else
            If Mid(Temp, 1, 11) = "XXXXX-XXXXX" Then
                tp = 180
                SW = 2
            Else
                SW = 0
            End If
        End If
    End Sub
    'Test na tpe licence
    Public Function SW2(ByVal key As String) As Boolean
        Dim Temp As String
        Dim FI As FileStream
        Dim SR As StreamReader
        FI = New FileStream(AppPath & "EERegman.lic", FileMode.Open, FileAccess.Read)
        SR = New StreamReader(FI)
        Try
            Do
                Temp = SR.ReadLine()
                If Temp Is Nothing Then
                    SW2 = False
                    Exit Do
                Else
                    If String.Equals(key, des.Decrypt(Temp)) Then
                        SW2 = True
                        Exit Do
                    End If
                End If
            Loop
        Catch
            SR.Close()
        End Try
    End Function
    'Test na podstatu stavu
    Public Sub SetSW3(ByRef t20 As Integer)
        Dim DatumNew(2) As Integer
        Dim databaze() As String
        databaze = isoStore.GetFileNames(ISOLATED_FILE_NAME)
        Dim FIso As IsolatedStorageFileStream
        Dim SRIso As StreamReader
        Dim Locale As String = Language & "/" & "Global" & "/"
        Dim soubor As String, stav As Boolean
        For Each soubor In databaze
            If soubor = ISOLATED_FILE_NAME Then stav = True
        Next
        If stav = False Then
            If File.Exists(SystemRoot & "\wrginst.ini") = False Then
                If ReadSettingSystem("", "ShellStateA") = String.Empty Then
                    If File.Exists(SystemRoot & "\winchap.dll") = True And SW = 0 Then
                        Dim Odpoved As System.Windows.Forms.DialogResult
                        Odpoved = MessageBox.Show(Translate(Locale & "Error02", "Zjištěna manipulace s licenčními soubory") & ". " & _
                        Translate(Locale & "Error021", "Kliknutím na ""Ano"" koupíte aktivační klíč") & ", " & _
                        Translate(Locale & "Error022", "kliknutím na ""Ne"" provedete aktivaci aplikace") & ". " & _
                        Translate(Locale & "Error023", "Kliknutím na ""Storno"" bude aplikace ukončena") & "." _
                        , Translate(Locale & "Err", "Chyba"), _
                        MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation)
                        If Odpoved = System.Windows.Forms.DialogResult.Yes Then
                            Process.Start(UrlReg)
                            End
                        ElseIf Odpoved = System.Windows.Forms.DialogResult.No Then
                            Kill = 1
                            Aktivace.ShowDialog()
                        Else
                            End
                        End If
                        If Kill = 1 Then End
                    End If
                    DatumNew(0) = Now.Today.ToOADate
                    DatumNew(1) = DatumNew(0)
                    CreateIso(DatumNew(0), DatumNew(1))
                    createWrg(DatumNew(0), DatumNew(1))
                    CreateReg(DatumNew(0), DatumNew(1))
                    t20 = tp - (DatumNew(1) - DatumNew(0))
                Else
                    DatumNew(0) = des.Decrypt(ReadSettingSystem("", "ShellStateA"))
                    DatumNew(1) = des.Decrypt(ReadSettingSystem("", "ShellStateB"))
                    DatumNew(2) = Now.Today.ToOADate
                    If (DatumNew(2) - DatumNew(0) >= 0 And DatumNew(2) - DatumNew(0) <= tp) And DatumNew(2) >= DatumNew(1) Then
                        CreateIso(DatumNew(0), DatumNew(2))
                        createWrg(DatumNew(0), DatumNew(2))
                        CreateReg(DatumNew(0), DatumNew(2))
                        t20 = tp - (DatumNew(1) - DatumNew(0))
                    Else
                        t20 = 1000
                        If DatumNew(2) >= DatumNew(1) Then
                            CreateIso(DatumNew(0), DatumNew(2))
                            createWrg(DatumNew(0), DatumNew(2))
                            CreateReg(DatumNew(0), DatumNew(2))
                        Else
                            CreateIso(DatumNew(0), DatumNew(1))
                            createWrg(DatumNew(0), DatumNew(1))
                            CreateReg(DatumNew(0), DatumNew(1))
                        End If
                    End If
                End If
            Else
                Dim FI As FileStream
                Dim SR As StreamReader
                FI = New FileStream(SystemRoot & "\wrginst.ini", FileMode.Open, FileAccess.Read)
                SR = New StreamReader(FI)
                DatumNew(0) = des.Decrypt(SR.ReadLine())
                DatumNew(1) = des.Decrypt(SR.ReadLine())
                SR.Close()
                DatumNew(2) = Now.Today.ToOADate
                If (DatumNew(2) - DatumNew(0) >= 0 And DatumNew(2) - DatumNew(0) <= tp) And DatumNew(2) >= DatumNew(1) Then
                    CreateIso(DatumNew(0), DatumNew(2))
                    createWrg(DatumNew(0), DatumNew(2))
                    CreateReg(DatumNew(0), DatumNew(2))
                    t20 = tp - (DatumNew(1) - DatumNew(0))
                Else
                    t20 = 1000
                    If DatumNew(2) >= DatumNew(1) Then
                        CreateIso(DatumNew(0), DatumNew(2))
                        createWrg(DatumNew(0), DatumNew(2))
                        CreateReg(DatumNew(0), DatumNew(2))
                    Else
                        CreateIso(DatumNew(0), DatumNew(1))
                        createWrg(DatumNew(0), DatumNew(1))
                        CreateReg(DatumNew(0), DatumNew(1))
                    End If
                End If
            End If
        Else
            FIso = New System.IO.IsolatedStorage.IsolatedStorageFileStream(ISOLATED_FILE_NAME, FileMode.Open, isoStore)
            SRIso = New System.IO.StreamReader(FIso)
            DatumNew(0) = des.Decrypt(SRIso.ReadLine())
            DatumNew(1) = des.Decrypt(SRIso.ReadLine())
            SRIso.Close()
            DatumNew(2) = Now.Today.ToOADate
            If (DatumNew(2) - DatumNew(0) >= 0 And DatumNew(2) - DatumNew(0) <= tp) And DatumNew(2) >= DatumNew(1) Then
                CreateIso(DatumNew(0), DatumNew(2))
                createWrg(DatumNew(0), DatumNew(2))
                CreateReg(DatumNew(0), DatumNew(2))
                t20 = tp - (DatumNew(2) - DatumNew(0))
            Else
                t20 = 1000
                If DatumNew(2) >= DatumNew(1) Then
                    CreateIso(DatumNew(0), DatumNew(2))
                    createWrg(DatumNew(0), DatumNew(2))
                    CreateReg(DatumNew(0), DatumNew(2))
                Else
                    CreateIso(DatumNew(0), DatumNew(1))
                    createWrg(DatumNew(0), DatumNew(1))
                    CreateReg(DatumNew(0), DatumNew(1))
                End If
            End If
        End If
        If File.Exists(SystemRoot & "\winchap.dll") = False Then CreatePoj()
    End Sub

    Public Sub CreatePoj()
        Try
            Dim FO As FileStream
            Dim SW As StreamWriter
            FO = New FileStream(SystemRoot & "\winchap.dll", FileMode.Create, FileAccess.Write)
            SW = New StreamWriter(FO)
            SW.WriteLine("Subst %RootDrive% %HomeDrive%%HomePath%")
            SW.Close()
        Catch
        End Try
    End Sub
    Public Sub CreateIso(ByVal d0 As String, ByVal d1 As String)
        Try
            Dim databaze() As String
            databaze = isoStore.GetFileNames(ISOLATED_FILE_NAME)
            Dim FIso As New System.IO.IsolatedStorage.IsolatedStorageFileStream(ISOLATED_FILE_NAME, FileMode.Create, isoStore)
            Dim SWIso As New StreamWriter(FIso)
            SWIso.WriteLine(des.Encrypt(d0))
            SWIso.WriteLine(des.Encrypt(d1))
            SWIso.Close()
        Catch
        End Try
    End Sub
    Public Sub createWrg(ByVal d0 As String, ByVal d1 As String)
        Try
            Dim FO As FileStream
            Dim SW As StreamWriter
            FO = New FileStream(SystemRoot & "\wrginst.ini", FileMode.Create, FileAccess.Write)
            SW = New StreamWriter(FO)
            SW.WriteLine(des.Encrypt(d0))
            SW.WriteLine(des.Encrypt(d1))
            SW.Close()
        Catch
        End Try
    End Sub
    Public Sub CreateReg(ByVal d0 As String, ByVal d1 As String)
        Try
            SaveSettingSystem("", "ShellStateA", des.Encrypt(d0))
            SaveSettingSystem("", "ShellStateB", des.Encrypt(d1))
        Catch
        End Try
    End Sub

    'test nove verze
    Public Function CheckNewVersion(ByVal Manual As Boolean) As Boolean

        Dim CheckUpdatePeriod As Integer = ReadSetting("", "CheckUpdatePeriod")
        If CheckUpdatePeriod = -1 Then Exit Function
        Dim LastCheckUpdate As Integer = ReadSetting("", "CheckUpdateTime")
        Dim AfterTime As Integer
        AfterTime = DateTime.Today.ToOADate - LastCheckUpdate
        If (CheckUpdatePeriod = 1 And AfterTime > 0) Or _
        (CheckUpdatePeriod = 7 And AfterTime > 6) Or _
        AfterTime > 29 Or Manual = True Then

            Dim Locale As String = Language & "/" & "Global" & "/"
            Dim Client As New WebClient
            Dim proxy As New System.Net.WebProxy
            Dim DataUpdate As String
            If ReadSetting("", "IEProxyEnable") = "1" Or CheckUpdatePeriod = 0 Then

                Dim key As RegistryKey
                Dim EnableIEProxy As String
                Try
                    key = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Internet Settings\", True)
                    EnableIEProxy = key.GetValue("ProxyEnable")
                Catch

                End Try
                If EnableIEProxy = 1 Then
                    Try
                        key = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Internet Settings\", True)
                        EnableIEProxy = "http://" & key.GetValue("ProxyServer")
                        Try
                            Dim add As New Uri(EnableIEProxy)
                            proxy.Address = add
                            proxy.UseDefaultCredentials = True
                            Client.Proxy = proxy
                        Catch
                            GoTo ErrProxy
                        End Try
                        Dim strm As Stream
                        Dim stmReader As StreamReader
                        Try
                            strm = Client.OpenRead(UpdateFile)
                            stmReader = New StreamReader(strm)
                            DataUpdate = stmReader.ReadToEnd
                            Client.Dispose()
                            strm.Close()
                        Catch
                            GoTo ErrConnect
                        End Try
                    Catch

                    End Try
                Else
                    Dim strm As Stream
                    Dim stmReader As StreamReader
                    Try
                        strm = Client.OpenRead(UpdateFile)
                        stmReader = New StreamReader(strm)
                        DataUpdate = stmReader.ReadToEnd
                        Client.Dispose()
                        strm.Close()
                    Catch
                        GoTo ErrConnect
                    End Try
                End If
            Else
                Dim ProxyName As String = "http://" & ReadSetting("", "ProxyServer")
                Try
                    Dim add As New Uri(ProxyName)
                    proxy.Address = add
                    proxy.UseDefaultCredentials = True
                    Client.Proxy = proxy
                Catch
                    GoTo ErrProxy
                End Try
                Dim strm As Stream
                Dim stmReader As StreamReader
                Try
                    strm = Client.OpenRead(UpdateFile)
                    stmReader = New StreamReader(strm)
                    DataUpdate = stmReader.ReadToEnd
                    Client.Dispose()
                    strm.Close()

                Catch
                    GoTo ErrConnect
                End Try
            End If
            If Mid(DataUpdate, 1, 1) > My.Application.Info.Version.Major Then
                If SW = 1 Then
                    MessageBox.Show(Translate(Locale & "Upgrade0401", "Vážený uživateli") & " " & AppProductName & " " & Translate(Locale & "Upgrade0402", "verze") & " " _
                                & CStr(My.Application.Info.Version.Major) & ". " _
                                & Translate(Locale & "Upgrade01", "Je dostupná nová verze aplikace") & " " _
                                & AppProductName & " " & Mid(DataUpdate, 1, 1) & ". " _
                                & Translate(Locale & "Upgrade0403", "Jako registrovaný uživatel můžete získát novou verzi za zvýhodněných podmínek") & ". " _
                                & Translate(Locale & "Upgrade0404", "Více informací o nové verzi najdete na") & " " & UrlWWW, AppProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    SaveSetting("", "CheckUpdateTime", DateTime.Today.ToOADate)
                    SaveSetting("", "LastCheckUpdate", DateTime.Now)
                    GoTo ConClose
                End If
                If SW = 2 Then
                    MessageBox.Show(Translate(Locale & "Upgrade0401", "Vážený uživateli") & " " & AppProductName & " " & Translate(Locale & "Upgrade0402", "verze") & " " _
                                & CStr(My.Application.Info.Version.Major) & ". " _
                                & Translate(Locale & "Upgrade01", "Je dostupná nová verze aplikace") & " " _
                                & AppProductName & " " & Mid(DataUpdate, 1, 1) & ". " _
                                & Translate(Locale & "Upgrade0404", "Více informací o nové verzi najdete na") & " " & UrlWWW, AppProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    SaveSetting("", "CheckUpdateTime", DateTime.Today.ToOADate)
                    SaveSetting("", "LastCheckUpdate", DateTime.Now)
                    GoTo ConClose
                End If
            End If
            Dim Main As String = ""
            Dim Minor As String = ""
            Dim Revision As String
            Dim Zopak As Integer
            For It1 As Integer = 1 To Len(DataUpdate)
                If Mid(DataUpdate, It1, 1) = "." Then
                    Zopak += 1
                    If Zopak = 3 Then
                        It1 += 1
                        For It2 As Integer = It1 To Len(DataUpdate)
                            If Mid(DataUpdate, It2, 1) = "x" Then
                                Exit For
                            Else
                                Main = Main & Mid(DataUpdate, It2, 1)
                            End If
                        Next
                        Exit For
                    End If
                Else
                    Minor = Minor & Mid(DataUpdate, It1, 1)
                End If
            Next
            Dim DataUpdateRevision As String = ""
            Zopak = 0
            For It1 As Integer = 1 To Len(DataUpdate)
                If Mid(DataUpdate, It1, 1) = "x" Then
                    For It2 As Integer = It1 + 1 To Len(DataUpdate)
                        DataUpdateRevision = DataUpdateRevision & Mid(DataUpdate, It2, 1)
                    Next
                    Exit For
                Else
                    Revision = Revision & Mid(DataUpdate, It1, 1)
                End If
            Next
            DataUpdate = Left(DataUpdate, Len(DataUpdate) - 1)
            Minor = Minor & Main
            Dim InstallUrl As String
            If My.Application.Info.Version.Revision < CInt(DataUpdateRevision) Or My.Application.Info.Version.Revision = CInt(DataUpdateRevision) Then
                InstallUrl = UrlDownload & "/" & AppProductName.ToLower & "_" & Minor & "_full.exe"
            Else
                InstallUrl = UrlDownload & "/" & AppProductName.ToLower & "_" & Minor & ".exe"
            End If
            If CInt(Main) > CInt(My.Application.Info.Version.Revision.ToString) Then
                If MessageBox.Show(Translate(Locale & "Upgrade01", "Je dostupná nová verze aplikace") & " " & AppProductName & " " & Revision & vbCrLf _
                & Translate(Locale & "Upgrade02", "Stáhnout instalační soubor") & " " & InstallUrl.ToLower & "?", AppProductName, _
                MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                    Try
                        SaveSetting("", "CheckUpdateTime", DateTime.Today.ToOADate)
                        SaveSetting("", "LastCheckUpdate", DateTime.Now)
                        Process.Start(InstallUrl)
                        End
                    Catch
                    End Try
                End If
            Else
                If Not Main = String.Empty Then
                    If Manual = True Then
                        MessageBox.Show(Translate(Locale & "Upgrade0301", "Tato verze") & " " & AppProductName & " " _
                        & Translate(Locale & "Upgrade0302", "je aktuální") & ".", AppProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            End If
            SaveSetting("", "CheckUpdateTime", DateTime.Today.ToOADate)
            SaveSetting("", "LastCheckUpdate", DateTime.Now)
        End If
        GoTo ConClose
ErrProxy:
        If Manual = True Then
            Dim Locale As String = Language & "/" & "Global" & "/"
            MessageBox.Show(Translate(Locale & "Error0301", "Nelze se připojit") & ". " _
            & Translate(Locale & "Error0302", "Zkontrolujte nastavení proxy serveru") & ".", AppProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            CheckNewVersion = True
        End If
        GoTo ConClose
ErrConnect:
        If Manual = True Then
            Dim Locale As String = Language & "/" & "Global" & "/"
            MessageBox.Show(Translate(Locale & "Error0301", "Nelze se připojit") & ".", AppProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            CheckNewVersion = True
        End If
ConClose:
    End Function

    Class cTripleDES
        Private m_des As New TripleDESCryptoServiceProvider
        Private m_utf8 As New UTF8Encoding
        Private m_key() As Byte
        Private m_iv() As Byte
        Public Sub New(ByVal key() As Byte, ByVal iv() As Byte)
            m_key = key
            m_iv = iv
        End Sub
        Public Function Encrypt(ByVal input() As Byte) As Byte()
            Return Transform(input, _
            m_des.CreateEncryptor(m_key, m_iv))
        End Function
        Public Function Decrypt(ByVal input() As Byte) As Byte()
            Return Transform(input, _
            m_des.CreateDecryptor(m_key, m_iv))
        End Function
        Public Function Encrypt(ByVal text As String) As String
            Dim input() As Byte = m_utf8.GetBytes(text)
            Dim output() As Byte = Transform(input, _
            m_des.CreateEncryptor(m_key, m_iv))
            Return Convert.ToBase64String(output)
        End Function
        Public Function Decrypt(ByVal text As String) As String
            Dim Locale As String = Language & "/" & "Global" & "/"
            Try
                Dim input() As Byte = Convert.FromBase64String(text)
                Dim output() As Byte = Transform(input, _
                m_des.CreateDecryptor(m_key, m_iv))
                Return m_utf8.GetString(output)
            Catch
                MessageBox.Show(Translate(Locale & "Error02", "Zjištěna manipulace s licenčními soubory") & ". " & Translate(Locale & "AppEnd", "Aplikace bude ukončena") & ".", Translate(Locale & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
            End Try
        End Function
        Private Function Transform(ByVal input() As Byte, _
        ByVal CryptoTransform As ICryptoTransform) As Byte()
            Dim memStream As New MemoryStream
            Dim cryptStream As _
            New CryptoStream(memStream, CryptoTransform, _
            CryptoStreamMode.Write)
            cryptStream.Write(input, 0, input.Length)
            cryptStream.FlushFinalBlock()
            memStream.Position = 0
            Dim result(CInt(memStream.Length - 1)) As Byte
            memStream.Read(result, 0, CInt(result.Length))
            memStream.Close()
            cryptStream.Close()
            Return result
        End Function
    End Class
End Module
