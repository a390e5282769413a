' Reads and writes INI-style settings through the Win32 private-profile API, with ReadIni and
' WriteIni instead routing through Read_EncCfgFile, Get_EncCfgPara and Set_EncCfgPara.
' ReadCfgPathIni, ReadIni, WriteIni and InitIniConfigFile also set the shared global
' gstrIniFileAddr as a side effect. ReadIni and WriteIni load Config.dat and Config.lyc only while
' gbAlreReadExtCfg is False. The other functions take an explicit file, and ReadPathIni and
' WritePathIni first create that file if it is missing. Most functions report errors through
' ShowErr and return "Error" or 0 instead of raising them.
Option Strict Off
Option Explicit On
Module modXml
    ''' <summary>
    ''' These are the ANSI entry points. The caller passes a space-filled String as
    ''' lpReturnedString, and the API writes the value plus a terminating Chr(0) into it.
    ''' </summary>
    Private Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    Private Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer

    Public Function ReadCfgPathIni(ByVal strGroup As String, ByVal strSection As String, ByVal strPath As String) As String
        On Error GoTo EH

        Dim retCode As Object
        Dim curInfo As String
        Dim pos As Object
        Dim strName As Object

        ' s is a step marker that the handler appends to the ShowErr message, showing how far the
        ' function got.
        Dim s As String = "1"

        '----gstrIniFileAddr normal not equal system.exe path ,so use cfg file path
        gstrIniFileAddr = strPath

        s = "3"

        curInfo = Space(256)
        strName = "Error"

        Dim intLen As Integer

        ' If the group or key is absent, the API copies the default "Error", so callers get
        ' "Error" both for a missing key and for an exception.
        retCode = GetPrivateProfileString(strGroup, strSection, strName, curInfo, Len(curInfo), gstrIniFileAddr)

        intLen = Len(curInfo)
        ' For example, the value C:\a leaves C:\a, then Chr(0), then spaces; InStr finds 5 and
        ' Left keeps 4 characters. If no null is found, the result is "".
        pos = InStr(curInfo, Chr(0))

        If pos Then
            ReadCfgPathIni = Left(curInfo, InStr(curInfo, Chr(0)) - 1)
        Else
            ReadCfgPathIni = ""
        End If

        Exit Function
EH:
        ShowErr("modXml->ReadCfgPathIni --> " & s)
        ReadCfgPathIni = "Error"
    End Function

    '---use read mode
    Public Function ReadIni(ByVal strGroup As String, ByVal strSection As String) As String
        On Error GoTo EH
        gstrIniFileAddr = System.Windows.Forms.Application.StartupPath + "\Config.def"

        ' The flag is set before the load, so a load that raises is not tried again. ReadIni and
        ' WriteIni share this flag, so whichever runs first does the load.
        If gbAlreReadExtCfg = False Then
            gbAlreReadExtCfg = True
            Call Read_EncCfgFile(System.Windows.Forms.Application.StartupPath + "\Config.dat", System.Windows.Forms.Application.StartupPath + "\Config.lyc")
        End If

        ' The value comes from Get_EncCfgPara; Config.def is only stored in gstrIniFileAddr, not
        ' read here.
        ReadIni = Get_EncCfgPara(strGroup, strSection)

        Exit Function
EH:
        ShowErr("modXml->ReadIni --> ")
        ReadIni = "Error"
    End Function

    Public Function WriteIni(ByVal strGroup As String, ByVal strSection As String, ByVal strSetting As String) As Long
        On Error GoTo EH
        gstrIniFileAddr = System.Windows.Forms.Application.StartupPath + "\Config.def"

        If gbAlreReadExtCfg = False Then
            gbAlreReadExtCfg = True
            Call Read_EncCfgFile(System.Windows.Forms.Application.StartupPath + "\Config.dat", System.Windows.Forms.Application.StartupPath + "\Config.lyc")
        End If

        Call Set_EncCfgPara(strGroup, strSection, strSetting)

        ' Returns 1 whenever Set_EncCfgPara raises no error.
        WriteIni = 1

        Exit Function
EH:
        ShowErr("modXml->WriteIni -> ")
        WriteIni = 0
    End Function

    Public Function ReadPathIni(ByVal strPath As String, ByVal strGroup As String, ByVal strSection As String) As String
        On Error GoTo EH

        Dim retCode As Object
        Dim pos As Object
        Dim strData As Object
        Dim strName As Object
        Dim strOut_IniInfo As String = Space(100)
        Dim errInfo As String = "1"

        ' A missing file is created with the single header line spelled out by the bytes, so the
        ' API has a file to read. An existing file is not rewritten.
        If Dir(strPath) = "" Then
            Dim b(11) As Byte
            b(0) = 73 'I
            b(1) = 78 'N
            b(2) = 73 'I
            b(3) = 32 'space
            b(4) = 67 'C
            b(5) = 111 'o
            b(6) = 110 'n
            b(7) = 102 'f
            b(8) = 105 'i
            b(9) = 103 'g
            b(10) = 13 'CR
            b(11) = 10 'LF
            My.Computer.FileSystem.WriteAllBytes(strPath, b, False)

        End If

        errInfo = "2"

        '- get info
        strOut_IniInfo = Space(100)
        strName = "Error"

        retCode = GetPrivateProfileString(strGroup, strSection, strName, strOut_IniInfo, Len(strOut_IniInfo), strPath)

        ' Trim drops the spaces the API left untouched, which makes the terminating Chr(0) the
        ' last character; Left then removes it. For example, abc, then Chr(0), then 96 spaces
        ' becomes abc.
        strOut_IniInfo = Trim(strOut_IniInfo)
        strOut_IniInfo = Left$(strOut_IniInfo, Len(strOut_IniInfo) - 1)


        ' Return exits before the EH label, so the handler code runs only after an error.
        Return strOut_IniInfo

EH:
        ShowErr("modXml->ReadPathIni -> " & errInfo)
        ReadPathIni = "Error"
    End Function

    Public Function WritePathIni(ByVal strPath As String, ByVal strGroup As String, ByVal strSection As String, ByVal strSetting As String) As Long
        On Error GoTo EH
        Dim retCode As Object
        Dim j As Long
        Dim strData As Object
        Dim strName As Object
        Dim errInfo As String = "1"

        If Dir(strPath) = "" Then '- can't find ini file
            Dim b(11) As Byte
            b(0) = 73 'I
            b(1) = 78 'N
            b(2) = 73 'I
            b(3) = 32 'space
            b(4) = 67 'C
            b(5) = 111 'o
            b(6) = 110 'n
            b(7) = 102 'f
            b(8) = 105 'i
            b(9) = 103 'g
            b(10) = 13 'CR
            b(11) = 10 'LF
            My.Computer.FileSystem.WriteAllBytes(strPath, b, False)
        End If

        errInfo = "2"

        ' Returns the API's result directly, which is nonzero on success and zero on failure. Only
        ' the path is trimmed; the group and key are passed unchanged.
        Return WritePrivateProfileString(strGroup, strSection, strSetting, Trim(strPath))

EH:
        ShowErr("modXml->WritePathIni -> " & errInfo)
        WritePathIni = 0
    End Function

    Public Function InitIniConfigFile() As Boolean
        On Error GoTo EH
        ' Only sets the shared path and returns True unless that assignment raises.
        gstrIniFileAddr = System.Windows.Forms.Application.StartupPath + "\Config.def"

        InitIniConfigFile = True

        Exit Function
EH:
        InitIniConfigFile = False
    End Function

    '-->Function:save cfg\def\chm files's information
    '<--strGrp:group name
    '<--strItem:item name
    '<--strVal:item value
    '<--strPath:cfg\def\chm file path
    Public Function SaveItemCfg(ByVal strGrp As String, strItem As String, strVal As String, strPath As String) As Boolean
        Dim Re As Long
        ' The API result is discarded, so True is returned whatever the write did.
        Re = WritePrivateProfileString(strGrp, strItem, strVal, strPath)
        SaveItemCfg = True

    End Function

    '-->Function:get cfg\def\chm files's information
    '<--strGrp--group name
    '<--strItem--item name
    '<--strDef--default value
    '<--strPath--cfg\def\chm file path
    Public Function FetchItemCfg(ByVal strGrp As String, ByVal strItem As String, ByVal strDef As String, ByVal strPath As String) As String

        Dim Re As String
        Dim Ri As Long
        Re = Space(1000)
        ' The same trim-and-drop step as ReadPathIni applies, with a 1000-character buffer. The
        ' API returns strDef when the key is absent.
        Ri = GetPrivateProfileString(strGrp, strItem, strDef, Re, Len(Re), strPath)
        Re = Trim(Re)
        Re = Left(Re, Len(Re) - 1)
        FetchItemCfg = Re

    End Function


End Module
