Option Compare Text

Module bbwmm

    ''' <summary>
    ''' Fills the machine fields of kuzisys from My.Computer (WMI is not used: System.Management
    ''' does not work under Mono).
    ''' </summary>
    Public Sub Get_WMI()
        Dim CurVer As String = "HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows NT\CurrentVersion"
        WinVer = My.Computer.Info.OSVersion
        WinPro = My.Computer.Info.OSFullName
        CmpBios = My.Computer.Name
        WinKey = "" & My.Computer.Registry.GetValue(CurVer, "ProductName", "")
        WinPid = "" & My.Computer.Registry.GetValue(CurVer, "ProductId", "")
        InstDate = "" & My.Computer.Registry.GetValue(CurVer, "InstallDate", "")
        WinDrvSpc = New IO.DriveInfo(IO.Path.GetPathRoot(My.Application.Info.DirectoryPath)).TotalSize
    End Sub

    ''' <summary>
    ''' Builds IDST from the machine fields and DemID, a six-digit code that is the same on every
    ''' start of the same machine. False when nothing identifies the machine.
    ''' </summary>
    Public Function SikiSet() As Boolean
        Dim i As Integer
        Dim g01 As Long
        IDST = WinVer & WinPro & CmpBios & WinKey & WinPid & InstDate
        If Trim(IDST) = "" Then Return False
        For i = 1 To Len(IDST)
            g01 = (g01 * 31 + AscW(Mid(IDST, i, 1))) Mod 1000000
        Next i
        DemID = Format(g01, "000000")
        Return True
    End Function

    ''' <summary>
    ''' Whether the drive of the application folder is ready to hold the data files.
    ''' </summary>
    Public Function VolSet() As Boolean
        Dim Drv As New IO.DriveInfo(IO.Path.GetPathRoot(My.Application.Info.DirectoryPath))
        If Drv.IsReady Then Return True
        MsgBox("データを保存するドライブが使用できません！", MsgBoxStyle.Critical, "ボリューム")
        Return False
    End Function

    ''' <summary>
    ''' The licence check: True only for a 10-character ID whose six digits, by the rule of k_id's
    ''' PassCheck, equal the identification code.
    ''' </summary>
    Public Function wakuwaku2(ByVal code As String, ByVal id As String) As Boolean
        Dim g01, g02 As Long
        Dim i01, i02 As Integer
        g02 = 1
        If Len(code) <> 6 Or Len(id) <> 10 Then Return False
        For i02 = 1 To 10
            i01 = Asc(Mid(id, i02, 1))
            g01 = g01 + i01
            g02 = g02 * ((i01 Mod 7) + 1)
        Next i02
        Return code = A_string.Right(Str(1000000 + g01 + g02), 6)
    End Function

End Module
