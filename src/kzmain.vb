' Holds the program's shared state as module-level globals, together with the routines that load,
' save and reset it. Environment settings go to KANKYOU.REC through KanriSet, KanriRead and
' KanriInit, and draw counts and chances go to KAKURITU.REC through DataSet, DataRead and
' DataInit. 確率ADJ draws one kind, recounts through CL_KEISAN, saves with DataSet and sets the
' result globals that LogWrite appends to the log file. Each save routine and its load routine
' must handle values in exactly the same sequence, because the files hold only values in position
' order with no field names. A failed environment load falls back to KanriInit, which rewrites the
' file and opens two setup dialogs.
Option Compare Text

Module kzmain

    ''' <summary>
    ''' One fixed-width record of the draw log, so every record in the random-access file has the
    ''' same length. DRX1 holds the record number, DR1 holds the kind as SDX + 1 and DR2 holds the
    ''' reach type, both as two digits from FItm. DR3 and DR4 hold the 8-character date and time
    ''' texts, and DR5 holds the kind's name from Kcnt1.
    ''' </summary>
    Public Structure RTDATA
        <VBFixedString(5)> Dim DRX1 As String
        <VBFixedString(2)> Dim DR1 As String
        <VBFixedString(2)> Dim DR2 As String
        <VBFixedString(8)> Dim DR3 As String
        <VBFixedString(8)> Dim DR4 As String
        <VBFixedString(32)> Dim DR5 As String
    End Structure

    ''' <summary>
    ''' Log file in the program directory, opened by LogWrite in Random mode with RTDATA-sized
    ''' records and emptied by LogClr.
    ''' </summary>
    Public LogFlName As String = My.Application.Info.DirectoryPath + "\kuziralog.dat"
    Public UpFlg As Boolean

    ' 全スクリーンの取得(GetSystemMetrics を使用するために必要) --ここから--
    Public Const SM_CXSCREEN As Integer = 0
    ''' <summary>
    ''' Win32 GetSystemMetrics indexes: 0 returns the primary screen width in pixels and 1 returns
    ''' its height. KanriSet and KanriInit pass them to fill GAM_W and GAM_H.
    ''' </summary>
    Public Const SM_CYSCREEN As Integer = 1


    '　マウスポインタの表示 --ここから--

    Declare Function ShowCursor Lib "user32" (ByVal bShow As Integer) As Integer
    Public DftFont As String
    Public Col_Win1 As Long, Col_Win2 As Long
    Public Col_Win_Name As String
    Public Col_Win_Bold As Boolean
    Public Col_Win_Italic As Boolean
    Public Msghyo_1 As Boolean
    Public StpTime As Integer
    Public RehTime As Integer
    Public FrhTime As Integer
    Public SND1 As String
    Public SND2 As String
    Public GSC1 As Long, GSC2 As Long
    Public GSCFontName As String
    Public GSCFontBold As Boolean
    Public GSCFontItalic As Boolean
    Public GSCMsg As Boolean
    Public GSCtry As Boolean
    Public FrsInt As Short
    Public FrsUse As Boolean
    Public StpChk As Boolean
    Public SndUse As Boolean
    Public MSRight As Boolean
    Public RchUpPtr As Integer       ' リーチ確率(%) Kcnt4 の種類
    Public RchSyu As Integer         ' リーチ確率(%) その他の種類

    Public Kind As Integer       ' 当選種類数
    ' 確率ADJ の抽選結果
    Public SDX As Integer
    ''' <summary>
    ''' SDX2 always differs from SDX when Kind is at least 2. SDX3 differs from both when Kind is at
    ''' least 3. Smaller Kind values leave them at their previous values.
    ''' </summary>
    Public SDX2 As Integer
    Public SDX3 As Integer
    Public StpReachsyu As Integer
    Public StpFrsh As Boolean
    ''' <summary>
    ''' Per-kind settings indexed like KAK1. Kcnt1 is the name written to the log, Kcnt3 becomes
    ''' StpFrsh, and Kcnt4 selects RchUpPtr with TrRchPER instead of RchSyu with RchPER in 確率ADJ.
    ''' </summary>
    Public Kcnt1(15) As String
    Public Kcnt2(15) As Integer
    Public Kcnt3(15) As Boolean
    Public Kcnt4(15) As Boolean
    ''' <summary>
    ''' Honsuu is the sum of KAK1 and Zansuu is Honsuu minus the sum of KAK2, both over the first
    ''' Kind kinds. CL_KEISAN sets both.
    ''' </summary>
    Public Honsuu As Long
    Public Zansuu As Long

    Public GamSize As Short
    Public GK_hon As Short
    ''' <summary>
    ''' When Kakhen1 is 0, CL_KEISAN copies each recomputed share KAK3 into KAK4. Otherwise KAK4
    ''' keeps the values it had.
    ''' </summary>
    Public Kakhen1 As Integer
    Public Kakhen2 As Integer
    Public G_Uty_end As Short
    Public CCSTG As String
    Public HHSTG As String
    ''' <summary>
    ''' Per kind: KAK1 is the ticket count, KAK2 the number already drawn, KAK3 the share of the
    ''' remaining tickets, and KAK4 the chance 確率ADJ draws with.
    ''' </summary>
    Public KAK1(15) As Long
    Public KAK2(15) As Long
    Public KAK3(15) As Single
    Public KAK4(15) As Single
    ''' <summary>
    ''' Five weights, one per reach type 1 to 5. 確率ADJ uses TrRchPER for kinds with Kcnt4 set and
    ''' RchPER for the others.
    ''' </summary>
    Public RchPER(4) As Short
    Public TrRchPER(4) As Short
    Public RchUse As Integer
    Public KeyStpUse As Boolean
    Public TyuSyu As Integer
    Public Cltyu As Boolean
    ' マウスの入力処理用
    Public HITshow As Boolean
    Public WIN_NO As String
    Public TESTver As Boolean
    Public RcsvFl As String
    Public RcsvRetu As Short
    Public NowPlayNM As Long
    Public LogFileName As String

    Public FrzTime As Integer
    Public 初回登録 As Boolean
    Public 画面変更 As Boolean


    ''' <summary>
    ''' Picture file paths, one per kind. KanriInit fills entries 0 to 5 and leaves the rest empty.
    ''' </summary>
    Public PFNM(15) As String
    Public PFNM2(15) As String

    Public VolSndNam As String
    Public SPEED_W As Integer
    Public SPEED_H As Integer
    Public TEST_SPEED_W As Integer
    Public TEST_SPEED_H As Integer

    Public DINT9 As Integer              'R9 確率変動が開始されるまでの保留の数
    Public GInt5 As Integer
    Public GReach5 As Integer
    Public GReach6 As Integer
    Public DINT10 As Integer              'R9 確率変動が開始されるまでの保留の数
    Public GInt7 As Integer
    Public GReach7 As Integer
    Public GReach8 As Integer
    Public CntiTime As Short
    Public C7_Win1 As Long, C7_Win2 As Long
    Public C7_Win_Name As String
    Public C7_Win_Bold As Boolean
    Public C7_Win_Italic As Boolean
    Public FcEnd As Boolean
    Public TEST_cnt As Integer          '率測定用
    Public Rxx As Long
    Public Ryy As Long
    Public BS_GAM_W As Integer
    Public BS_GAM_H As Integer
    Public DisPlayMode As Integer
    Public DispStartNo As Integer
    Public KAK_OUT2 As Integer
    Public ATAGAMuse As Boolean
    Public GAM_W As Long
    Public GAM_H As Long
    Public DRM_W As Long
    Public DRM_H As Long
    Public GamHyoFlg3 As Short
    Public AtaGamFT As String
    Public GamH3 As Integer
    Public GamW3 As Integer
    '確率設定用
    Public RollSpeedCheck As Boolean
    Public RollCall As Integer
    Public InitEndFlg As Boolean
    Public LogUse As Boolean
    Public GamSpTst As Boolean
    Public FlgTstBK As Boolean
    Public TstGint10 As Integer
    Public FlgTst51 As Boolean
    Public TstGint5 As Integer
    Public FlgTst52 As Boolean
    Public TstGreach5 As Integer
    Public FlgTst53 As Boolean
    Public TstGreach6 As Integer
    Public FlgTst71 As Boolean
    Public TstGint7 As Integer
    Public FlgTst72 As Boolean
    Public TstGreach7 As Integer
    Public FlgTst73 As Boolean
    Public TstGreach8 As Integer

    Public KaKuse1 As Integer
    Public KaKuse2 As Integer
    Public KaKuse3 As Integer
    Public KaKuse4 As Integer
    Public KaKuse5 As Integer
    Public KakDft1 As Single
    Public KakDft2 As Single
    Public KakDft3 As Single
    Public KakDft4 As Single
    Public KakDft5 As Single

    Public ATADft2 As Long
    Public ATADft3 As Long
    Public ATADft4 As Long
    Public ATADft5 As Long

    Public STime1 As Date
    Public STime2 As Date
    Public ETime1 As Date
    Public ETime2 As Date
    Public TyuNum As Long
    Public SpKakType As Integer
    Public STHon1 As Long
    Public STHon2 As Long
    Public ETHon1 As Long
    Public ETHon2 As Long
    Public LogLvNo As Integer
    Public FLNAMLog As String

    Public MouseLimit As Boolean
    Public BackGamUse As Integer
    Public BackGamFnm As String
    Public TopHyo As Boolean
    Public WakuUse As Integer
    Public WakuInt1 As Long
    Public WakuInt2 As Long
    Public WakuInt3 As Long
    Public WakuW As Integer
    Public WakuColBase As Long
    Public ZanOpenSyu As Integer
    Public TstTryFlg As Boolean
    Public PubUseRND As Integer
    Public VolCtlNam As String
    Public LastAt As Boolean
    Public VH_FLG As Integer

    Public PI_H2(15) As Integer
    Public PI_W2(15) As Integer
    Public PI_HT2(15) As Integer
    Public PI_WT2(15) As Integer

    Public BKX(4) As Integer
    Public SCX(4) As Integer
    Public WakuCol(8) As Long

    Public Rollstg5 As Integer
    Public Rollstg6 As Integer
    Public Rollstg7 As Integer
    Public DrmSizeCH As Boolean
    Public DrmSizePt As Integer
    Public DrmHL As Integer
    Public DrmHLKei As Single
    Public DrmHLSOK As Integer
    Public DrmItchCH As Boolean
    Public DrmItchX As Integer
    Public DrmItchY As Integer
    Public DousaMode As Short
    Public Hcol As Boolean
    Public Gamupd5 As Boolean

    Public UserID As String
    Public SgNumRL As Long
    Public Ipaddress As String
    Public GUserName As String
    Public GuserDomain As String
    Public Gusercpu As String
    Public Gpassw As String
    Public GuserRL As Boolean

    Public DrmSizeXW As Integer
    Public DrmSizeXH As Integer
    Public DrmHLKeep As Boolean
    Public DrmRatXW As Integer
    Public DrmRatXH As Integer
    Public CheckGamFnm As String

    Public DrmXX1 As Integer
    Public DrmYY1 As Integer
    Public DrmXX2 As Integer
    Public DrmYY2 As Integer

    Public SgFlName As String
    Public WStrTime As Integer
    Public BorderCHG As Boolean
    Public EnvFlnameW As String
    Public EnvFlnameR As String
    Public AtahyoFlg As Boolean

    Public FormPlaceX As Integer
    Public FormPlaceY As Integer
    Public FormSizeX As Integer
    Public FormSizeY As Integer
    Public SlotFormName As String
    Public FormSizeA As Boolean
    Public GamHyoCtl As Boolean

    Public AtaNo(1000) As Short
    Public Gname(1000) As String
    Public IGX(1000) As Image
    Public Predat(1000) As Long
    Public Jundat(1000) As Short
    Public PlayTime(1000) As DateTime

    '　乱数の案その２

    Public CCSTG8 As String = "88888888"
    Public HHSTG8 As String = "********"
    Public SDAT4(1000) As Long
    Public CDAT4(1000) As Short

    Public SNDX(5) As String

    Public N_NO As Integer
    Public N_ATA As Integer

    Public GChkMode As Boolean
    Public Gdir As String

    Public ATA_P1(15) As Long
    Public ATA_P2(15) As Long
    Public ATA_P3(15) As Long
    Public ATA_P4(15) As Long
    Public KAK_P1(15) As Single
    Public KAK_P2(15) As Single
    Public KAK_P3(15) As Single
    Public KAK_P4(15) As Single
    Public K_CK1 As Boolean
    Public K_HON(15) As Long
    Public K_COL(15) As Integer
    Public K_NAM(15) As String
    Public N_HON(15) As Long
    Public K_TX1 As Long
    Public K_TX2 As Long
    Public K_TA1 As Long
    Public K_TA2 As Long
    Public K_TB1 As Long
    Public K_TB2 As Long
    Public K_TC1 As Long
    Public K_TC2 As Long
    Public K_TD1 As Long
    Public K_TD2 As Long

    Public K_THON As Long
    Public ATA_KAZU As Long
    Public HyoFlz As Short
    Public Use_Zero As Short
    Public Set_Keta As Short
    Public GazouReadFlg As Boolean

    Public USENM As Long
    Public Phyox As String
    Public Psuu As Integer
    Public PrinterX As String
    Public MsLR As Boolean
    Public DoPlayNM As Short
    Public Doplay As Boolean
    Public Tmar5 As Integer
    Public Lmar5 As Integer

    ''' <summary>
    ''' Task table filled by TaskRead. Rows 1 to 100 and columns 1 to 5 are used, so row 0 and
    ''' column 0 stay untouched.
    ''' </summary>
    Public Dtktsk(100, 5) As Integer

    Public StartST As String
    Public 初期SET As Boolean

    ''' <summary>
    ''' Compares process names only, so any other running process with the same executable name
    ''' counts as an earlier instance.
    ''' </summary>
    Public Function PrevInstance() As Boolean
        '二度起動チェック

        '現在のプロセス名を取得
        Dim pn As String
        pn = System.Diagnostics.Process.GetCurrentProcess.ProcessName

        'すでに起動していると判断する
        If System.Diagnostics.Process.GetProcessesByName(pn).Length > 1 Then
            '起動している場合の処理
            Return True
        End If
        '初回起動の場合の処理
        Return False

    End Function


    ''' <summary>
    ''' Reads rows of five integers from Flname into Dtktsk, starting at row 1, and returns the
    ''' number of rows read. For example, a file with three rows fills rows 1 to 3 and returns 3. An
    ''' empty file returns 0.
    ''' </summary>
    Function TaskRead(ByVal Flname As String) As Integer
        Dim FL174 As Integer = FreeFile()
        Dim i As Integer

        Dim Uty1 As Long
        Dim Ans As Long

        ' Stays 99 unless the loop finishes, so every error path returns 99 whatever was read
        ' before the error.
        Dim ReadCount As Integer = 99

        On Error GoTo ERR_SIKOUTEST1

        i = 0
        FileClose(FL174)
        FileOpen(FL174, Flname, OpenMode.Input)

        ' Input takes values one at a time by position. A file that ends partway through a row
        ' raises an error and goes to the handler. DoEvents lets the UI process messages between
        ' rows.
        While EOF(FL174) <> True
            i = i + 1

            ' Row 101 is never stored. The count is clamped to 100, and the rest of the file is
            ' ignored after the message.
            If i >= 101 Then
                Ans = MsgBox("101件以上の読み込みはできません！", MsgBoxStyle.Critical, "読込件数のＭＡＸ")
                i = 100
                Exit While
            End If

            Input(FL174, Dtktsk(i, 1))
            Input(FL174, Dtktsk(i, 2))
            Input(FL174, Dtktsk(i, 3))
            Input(FL174, Dtktsk(i, 4))
            Input(FL174, Dtktsk(i, 5))

            Application.DoEvents()
        End While

        ReadCount = i

        FileClose(FL174)

        Return ReadCount

' Closes the file and shows a message. Runtime error 75, a path or file access error, is reported
' as the file being in use. Rows read before the error stay in Dtktsk.
ERR_SIKOUTEST1:
        FileClose(FL174)
        If Err.Number = 75 Then
            Uty1 = MsgBox(Flname & "は使用中です。", MsgBoxStyle.Exclamation, "エラー")
        Else
            Uty1 = MsgBox("計画ファイル読み込みエラー", MsgBoxStyle.Exclamation, "エラー")
        End If

        Return ReadCount

    End Function

    ''' <summary>
    ''' Gives the last two digits of n1, padded with zeros. For example, 3 gives "003" and then
    ''' "03", 12 gives "12", and 123 gives "23".
    ''' </summary>
    Public Function FItm(ByVal n1 As Integer) As String

        Return Strings.Right("00" & Trim(Str(n1)), 2)

    End Function
    ''' <summary>
    ''' Str puts a leading space before a non-negative number, and taking all but the first
    ''' character removes it. For example, 42 gives " 42" and then "42". FNSX does the same for Long
    ''' values.
    ''' </summary>
    Public Function FNS(ByVal NM As Integer) As String
        Dim szStep As String

        szStep = Str(NM)
        FNS = Strings.Right(szStep, Len(szStep) - 1)

    End Function
    Public Function FNSX(ByVal NM As Long) As String
        Dim szStep As String

        szStep = Str(NM)
        FNSX = Strings.Right(szStep, Len(szStep) - 1)

    End Function

    ''' <summary>
    ''' Writes all draw data to KAKURITU.REC with WriteLine. The sequence must match DataRead value
    ''' for value, or later values load into the wrong variables. Output mode replaces the previous
    ''' file. 確率ADJ and DataInit call it after changing the data.
    ''' </summary>
    Public Sub DataSet()
        Dim Uty1 As Long
        Dim FlNameK As String
        Dim i As Short
        Dim j As Integer = FreeFile()

        On Error GoTo KanriWriteERR
        FlNameK = My.Application.Info.DirectoryPath + "\KAKURITU.REC"
        FileClose(j)
        FileOpen(j, FlNameK, OpenMode.Output)
        For i = 0 To 15
            WriteLine(j, KAK1(i))
            WriteLine(j, KAK2(i))
            WriteLine(j, KAK3(i))
            WriteLine(j, KAK4(i))
        Next
        ' These totals are saved as they stand. DataRead loads them back without calling
        ' CL_KEISAN.
        WriteLine(j, Honsuu)
        WriteLine(j, Zansuu)

        WriteLine(j, Kakhen1)
        WriteLine(j, Kakhen2)
        WriteLine(j, SpKakType)

        For i = 0 To 15
            WriteLine(j, KAK_P1(i))
            WriteLine(j, KAK_P2(i))
            WriteLine(j, KAK_P3(i))
            WriteLine(j, KAK_P4(i))
            WriteLine(j, ATA_P1(i))
            WriteLine(j, ATA_P2(i))
            WriteLine(j, ATA_P3(i))
            WriteLine(j, ATA_P4(i))
        Next

        WriteLine(j, KaKuse2)
        WriteLine(j, KaKuse3)
        WriteLine(j, KaKuse4)
        WriteLine(j, KaKuse5)
        ' STime1 and ETime1 are saved in the order STime1, ETime1, STime2, ETime2, interleaved
        ' rather than grouped. DataRead reads them in the same order.
        WriteLine(j, STime1)
        WriteLine(j, ETime1)
        WriteLine(j, STime2)
        WriteLine(j, ETime2)
        WriteLine(j, STHon1)
        WriteLine(j, ETHon1)
        WriteLine(j, STHon2)
        WriteLine(j, ETHon2)

        FileClose(j)

        Exit Sub
KanriWriteERR:
        Uty1 = MsgBox("データが不正です！(DATAWRITE)" + Chr(13) + Chr(10) + Err.Description, MsgBoxStyle.Critical, "エラー")

        FileClose(j)

    End Sub

    ''' <summary>
    ''' Loads the environment settings from KANKYOU.REC in exactly the sequence KanriSet writes
    ''' them. Any failure, such as a missing file, a file that ends early or a value of the wrong
    ''' type, goes to the handler. Values read before the failure stay in their variables.
    ''' </summary>
    Public Sub KanriRead()
        Dim Uty1 As Short
        Dim i As Integer
        Dim FlNameK As String
        Dim j As Integer = FreeFile()

        On Error GoTo KanriREADERR
        FlNameK = My.Application.Info.DirectoryPath + "\KANKYOU.REC"
        FileClose(j)
        FileOpen(j, FlNameK, OpenMode.Input)

        Input(j, Col_Win1)
        Input(j, Col_Win2)
        Input(j, Col_Win_Name)
        Input(j, Col_Win_Bold)
        Input(j, Col_Win_Italic)
        Input(j, Msghyo_1)

        ' Six sound paths, indexes 0 to 5. KanriInit sets index 5 to an empty string.
        For i = 0 To 5
            Input(j, SNDX(i))
        Next

        Input(j, StpTime)
        Input(j, RehTime)
        Input(j, FrhTime)
        Input(j, SndUse)
        Input(j, MSRight)
        Input(j, RchUpPtr)
        Input(j, RchSyu)

        Input(j, Kind)

        For i = 0 To 15
            Input(j, Kcnt1(i))
            Input(j, Kcnt2(i))
            Input(j, Kcnt3(i))
            Input(j, Kcnt4(i))
        Next
        Input(j, KeyStpUse)
        Input(j, FrzTime)

        Input(j, 初回登録)

        Input(j, SPEED_W)
        Input(j, SPEED_H)

        For i = 0 To 15
            Input(j, PFNM(i))
        Next

        Input(j, C7_Win1)
        Input(j, C7_Win2)
        Input(j, C7_Win_Name)
        Input(j, C7_Win_Bold)
        Input(j, C7_Win_Italic)


        Input(j, DINT9)              'R9 確率変動が開始されるまでの保留の数
        Input(j, GInt5)
        Input(j, GReach5)
        Input(j, GReach6)
        Input(j, GInt7)
        Input(j, GReach7)
        Input(j, GReach8)
        Input(j, DINT10)             'R9 確率変動が開始されるまでの保留の数

        For i = 0 To 4
            Input(j, RchPER(i))
        Next
        For i = 0 To 4
            Input(j, TrRchPER(i))
        Next

        For i = 0 To 15
            Input(j, PFNM2(i))
            Input(j, PI_H2(i))           '絵柄の高さ
            Input(j, PI_W2(i))           '絵柄の幅
            Input(j, PI_HT2(i))           '絵柄の高さ
            Input(j, PI_WT2(i))           '絵柄の幅
        Next

        Input(j, BS_GAM_W)
        Input(j, BS_GAM_H)
        Input(j, DisPlayMode)
        Input(j, ATAGAMuse)
        Input(j, LogUse)
        Input(j, DispStartNo)
        Input(j, LogLvNo)

        Input(j, Rollstg5)
        Input(j, Rollstg6)
        Input(j, Rollstg7)

        Input(j, BackGamUse)
        Input(j, BackGamFnm)
        Input(j, TopHyo)

        For i = 0 To 8
            Input(j, WakuCol(i))
        Next
        Input(j, WakuInt1)
        Input(j, WakuInt2)
        Input(j, WakuInt3)
        Input(j, WakuW)
        Input(j, WakuUse)
        Input(j, WakuColBase)

        Input(j, DrmSizeCH)
        Input(j, DrmSizePt)
        Input(j, DrmHL)
        Input(j, DrmHLKei)
        Input(j, DrmItchCH)
        Input(j, DrmItchX)
        Input(j, DrmItchY)
        Input(j, DousaMode)
        Input(j, Hcol)
        Input(j, Gamupd5)

        Input(j, DrmSizeXW)
        Input(j, DrmSizeXH)
        Input(j, DrmHLKeep)
        Input(j, DrmRatXW)
        Input(j, DrmRatXH)
        Input(j, CheckGamFnm)
        Input(j, DrmXX1)
        Input(j, DrmYY1)
        Input(j, DrmXX2)
        Input(j, DrmYY2)

        Input(j, WStrTime)

        Input(j, SgFlName)
        Input(j, EnvFlnameW)
        Input(j, EnvFlnameR)

        Input(j, FormSizeA)
        Input(j, FormSizeX)
        Input(j, FormSizeY)
        Input(j, FormPlaceX)
        Input(j, FormPlaceY)
        Input(j, BorderCHG)

        Input(j, SlotFormName)
        Input(j, GamHyoCtl)

        FileClose(j)

        Exit Sub
' Recovery: the file is closed first, then KanriInit resets every setting. KanriInit also writes a
' fresh KANKYOU.REC through KanriSet and opens the setup dialogs, so a bad file is replaced on
' disk, not only in memory.
KanriREADERR:

        Uty1 = MsgBox("データが不正です！(KANRIREAD)" + Chr(13) + Chr(10) + Err.Description, MsgBoxStyle.Critical, "エラー")
        FileClose(j)
        Uty1 = MsgBox("環境設定データを初期設定に戻します。", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "くじらだ")
        KanriInit()

    End Sub

    ''' <summary>
    ''' Writes every environment setting to KANKYOU.REC. Adding, removing or moving a value requires
    ''' the same change in KanriRead, because that routine reads by position only. MouseLimit and
    ''' 画面変更 are not among the values written.
    ''' </summary>
    Public Sub KanriSet()
        Dim Uty1 As Short
        Dim FlNameK As String

        Dim i As Integer
        Dim j As Integer = FreeFile()
        On Error GoTo KanriSetERR
        FlNameK = My.Application.Info.DirectoryPath + "\KANKYOU.REC"
        FileClose(j)
        FileOpen(j, FlNameK, OpenMode.Output)


        ' The base size saved below is always the current screen's, whatever BS_GAM_W and
        ' BS_GAM_H held before.
        GAM_W = GetSystemMetrics(SM_CXSCREEN)
        GAM_H = GetSystemMetrics(SM_CYSCREEN)
        BS_GAM_W = GAM_W
        BS_GAM_H = GAM_H

        WriteLine(j, Col_Win1)
        WriteLine(j, Col_Win2)
        WriteLine(j, Col_Win_Name)
        WriteLine(j, Col_Win_Bold)
        WriteLine(j, Col_Win_Italic)
        WriteLine(j, Msghyo_1)

        For i = 0 To 5
            WriteLine(j, SNDX(i))
        Next

        WriteLine(j, StpTime)
        WriteLine(j, RehTime)
        WriteLine(j, FrhTime)
        WriteLine(j, SndUse)
        WriteLine(j, MSRight)
        WriteLine(j, RchUpPtr)
        WriteLine(j, RchSyu)
        WriteLine(j, Kind)

        For i = 0 To 15
            WriteLine(j, Kcnt1(i))
            WriteLine(j, Kcnt2(i))
            WriteLine(j, Kcnt3(i))
            WriteLine(j, Kcnt4(i))
        Next
        WriteLine(j, KeyStpUse)
        WriteLine(j, FrzTime)

        WriteLine(j, 初回登録)

        WriteLine(j, SPEED_W)
        WriteLine(j, SPEED_H)

        For i = 0 To 15
            WriteLine(j, PFNM(i))
        Next

        WriteLine(j, C7_Win1)
        WriteLine(j, C7_Win2)
        WriteLine(j, C7_Win_Name)
        WriteLine(j, C7_Win_Bold)
        WriteLine(j, C7_Win_Italic)

        WriteLine(j, DINT9)              'R9 確率変動が開始されるまでの保留の数
        WriteLine(j, GInt5)
        WriteLine(j, GReach5)
        WriteLine(j, GReach6)
        WriteLine(j, GInt7)
        WriteLine(j, GReach7)
        WriteLine(j, GReach8)
        WriteLine(j, DINT10)             'R9 確率変動が開始されるまでの保留の数

        For i = 0 To 4
            WriteLine(j, RchPER(i))
        Next
        For i = 0 To 4
            WriteLine(j, TrRchPER(i))
        Next

        For i = 0 To 15
            WriteLine(j, PFNM2(i))
            WriteLine(j, PI_H2(i))           '絵柄の高さ
            WriteLine(j, PI_W2(i))           '絵柄の幅
            WriteLine(j, PI_HT2(i))           '絵柄の高さ
            WriteLine(j, PI_WT2(i))           '絵柄の幅
        Next

        WriteLine(j, BS_GAM_W)
        WriteLine(j, BS_GAM_H)
        WriteLine(j, DisPlayMode)
        WriteLine(j, ATAGAMuse)
        WriteLine(j, LogUse)
        WriteLine(j, DispStartNo)
        WriteLine(j, LogLvNo)
        WriteLine(j, Rollstg5)
        WriteLine(j, Rollstg6)
        WriteLine(j, Rollstg7)
        WriteLine(j, BackGamUse)
        WriteLine(j, BackGamFnm)
        WriteLine(j, TopHyo)

        For i = 0 To 8
            WriteLine(j, WakuCol(i))
        Next
        WriteLine(j, WakuInt1)
        WriteLine(j, WakuInt2)
        WriteLine(j, WakuInt3)
        WriteLine(j, WakuW)
        WriteLine(j, WakuUse)
        WriteLine(j, WakuColBase)

        WriteLine(j, DrmSizeCH)
        WriteLine(j, DrmSizePt)
        WriteLine(j, DrmHL)
        ' DrmHLKei is recomputed from the current screen before it is saved. For example, on a
        ' 1920 by 1080 screen with the default DrmHL of 178, the result is 0.5625 × 1.78, about
        ' 1.001. It stays near 1 whenever DrmHL matches the screen's width-to-height ratio.
        DrmHLKei = (GAM_H / GAM_W) * (DrmHL / 100)
        WriteLine(j, DrmHLKei)
        WriteLine(j, DrmItchCH)
        WriteLine(j, DrmItchX)
        WriteLine(j, DrmItchY)
        WriteLine(j, DousaMode)
        WriteLine(j, Hcol)
        WriteLine(j, Gamupd5)


        WriteLine(j, DrmSizeXW)
        WriteLine(j, DrmSizeXH)
        WriteLine(j, DrmHLKeep)
        WriteLine(j, DrmRatXW)
        WriteLine(j, DrmRatXH)
        WriteLine(j, CheckGamFnm)
        WriteLine(j, DrmXX1)
        WriteLine(j, DrmYY1)
        WriteLine(j, DrmXX2)
        WriteLine(j, DrmYY2)

        WriteLine(j, WStrTime)

        WriteLine(j, SgFlName)
        WriteLine(j, EnvFlnameW)
        WriteLine(j, EnvFlnameR)

        WriteLine(j, FormSizeA)
        WriteLine(j, FormSizeX)
        WriteLine(j, FormSizeY)
        WriteLine(j, FormPlaceX)
        WriteLine(j, FormPlaceY)
        WriteLine(j, BorderCHG)

        WriteLine(j, SlotFormName)
        WriteLine(j, GamHyoCtl)


        FileClose(j)

        Exit Sub
KanriSetERR:

        ' After a failed write the settings are reset to defaults, and KanriInit saves them again
        ' through this routine. A write that fails again there only reports it.
        Static Resetting As Boolean
        Uty1 = MsgBox("データが不正です！(KANRISET)" + Chr(13) + Chr(10) + Err.Description, MsgBoxStyle.Critical, "エラー")
        FileClose(j)
        If Resetting Then Exit Sub
        Uty1 = MsgBox("環境設定データを初期設定に戻します。", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "くじらだ６")
        Resetting = True
        KanriInit()
        Resetting = False

    End Sub
    ''' <summary>
    ''' Sets every drawn count to zero and then recomputes. Afterwards Zansuu equals Honsuu and KAK3
    ''' holds each kind's share of all its tickets.
    ''' </summary>
    Public Sub CL_KEISAN_SOK()
        Dim IC1 As Integer

        For IC1 = 0 To 15
            KAK2(IC1) = 0
        Next
        CL_KEISAN()
    End Sub
    ''' <summary>
    ''' Recomputes Honsuu, Zansuu and the shares KAK3 and KAK4 from the counts, keeping KAK2.
    ''' </summary>
    Public Sub CL_KEISAN()
        Dim SyuNo As Integer
        Dim HonSu1 As Long
        Dim HonSu2 As Long
        Dim Ansr1 As Single
        Dim Ansr2 As Single
        Dim IC1 As Integer

        ' Only kinds 0 to Kind - 1 count, and the last of them is SyuNo. Kind must be from 1 to
        ' 16, because SyuNo indexes KAK3 and KAK4 directly.
        SyuNo = Kind - 1
        HonSu1 = 0
        HonSu2 = 0
        For IC1 = 0 To SyuNo
            HonSu1 = HonSu1 + KAK1(IC1)
            HonSu2 = HonSu2 + KAK2(IC1)

        Next


        Honsuu = HonSu1
        ' For example, with the DataInit counts 1, 2, 5, 5, 7 and 10 and two tickets drawn, Zansuu
        ' is 30 - 2 = 28.
        Zansuu = HonSu1 - HonSu2

        For IC1 = 0 To SyuNo
            ' With no tickets left, the per-kind shares are not recomputed and keep their old
            ' values. The last kind is still set below.
            If Zansuu >= 1 Then
                KAK3(IC1) = (KAK1(IC1) - KAK2(IC1)) / Zansuu
                ' For example, kind 0 with KAK1 = 1 and KAK2 = 0 out of Zansuu = 30 gets 1 / 30,
                ' about 0.033.
                If Kakhen1 = 0 Then KAK4(IC1) = KAK3(IC1)

            End If

        Next

        Ansr1 = 0
        Ansr2 = 0

        ' The last kind is not divided. It receives 1 minus the sum of the others, so each column
        ' of shares adds up to exactly 1 despite rounding in Single.
        For IC1 = 0 To SyuNo - 1
            Ansr1 = Ansr1 + KAK3(IC1)
            Ansr2 = Ansr2 + KAK4(IC1)
        Next IC1

        KAK3(SyuNo) = (1 - Ansr1)
        KAK4(SyuNo) = (1 - Ansr2)

    End Sub
    ''' <summary>
    ''' Loads KAKURITU.REC in the same value sequence DataSet writes. It does not call CL_KEISAN, so
    ''' Honsuu, Zansuu and the shares are used as they were stored.
    ''' </summary>
    Public Sub DataRead()
        Dim Uty1 As Short
        Dim FlNameK As String
        Dim i As Short
        Dim j As Integer = FreeFile()
        On Error GoTo DataReadERR

        FlNameK = My.Application.Info.DirectoryPath + "\KAKURITU.REC"
        FileClose(j)
        FileOpen(j, FlNameK, OpenMode.Input)

        For i = 0 To 15
            Input(j, KAK1(i))
            Input(j, KAK2(i))
            Input(j, KAK3(i))
            Input(j, KAK4(i))
        Next
        Input(j, Honsuu)
        Input(j, Zansuu)

        Input(j, Kakhen1)
        Input(j, Kakhen2)
        Input(j, SpKakType)

        For i = 0 To 15
            Input(j, KAK_P1(i))
            Input(j, KAK_P2(i))
            Input(j, KAK_P3(i))
            Input(j, KAK_P4(i))
            Input(j, ATA_P1(i))
            Input(j, ATA_P2(i))
            Input(j, ATA_P3(i))
            Input(j, ATA_P4(i))
        Next
        Input(j, KaKuse2)
        Input(j, KaKuse3)
        Input(j, KaKuse4)
        Input(j, KaKuse5)
        Input(j, STime1)
        Input(j, ETime1)
        Input(j, STime2)
        Input(j, ETime2)
        Input(j, STHon1)
        Input(j, ETHon1)
        Input(j, STHon2)
        Input(j, ETHon2)


        FileClose(j)

        Exit Sub
' On failure only a message is shown. Values already read stay, and the rest keep what they held
' before.
DataReadERR:

        Uty1 = MsgBox("データが不正です！(DATAREAD)" + Chr(13) + Chr(10) + Err.Description, MsgBoxStyle.Critical, "エラー")
        FileClose(j)

    End Sub


    ''' <summary>
    ''' Sets every environment setting to its default, saves it with KanriSet, and then runs the
    ''' picture setup and roll-speed setup dialogs. It is called from KanriRead and KanriSet when
    ''' they fail.
    ''' </summary>
    Public Sub KanriInit()
        '以下初期設定をする
        Dim Uty1 As Long
        Dim i As Integer
        Col_Win1 = QBColor(0)
        Col_Win2 = QBColor(15)
        Col_Win_Name = "ＭＳ ゴシック"
        Col_Win_Bold = True
        Col_Win_Italic = False
        Msghyo_1 = True

        SNDX(0) = My.Application.Info.DirectoryPath & "\start.wav"
        SNDX(1) = My.Application.Info.DirectoryPath & "\bighit1.wav"
        SNDX(2) = My.Application.Info.DirectoryPath & "\atari.wav"
        SNDX(3) = My.Application.Info.DirectoryPath & "\fail.wav"
        SNDX(4) = My.Application.Info.DirectoryPath & "\reach.wav"
        SNDX(5) = ""

        StpTime = 5
        RehTime = 4
        FrhTime = 3
        SndUse = True
        MSRight = True

        RchUpPtr = 60
        RchSyu = 50

        ' Six kinds by default, named below as 1st to 5th prize plus a miss, which matches the six
        ' counts that DataInit sets.
        Kind = 6

        Kcnt1(0) = "１等"
        Kcnt2(0) = 0
        Kcnt3(0) = True
        Kcnt4(0) = True

        Kcnt1(1) = "２等"
        Kcnt2(1) = 1
        Kcnt3(1) = True
        Kcnt4(1) = True

        Kcnt1(2) = "３等"
        Kcnt2(2) = 1
        Kcnt3(2) = True
        Kcnt4(2) = True

        Kcnt1(3) = "４等"
        Kcnt2(3) = 1
        Kcnt3(3) = False
        Kcnt4(3) = False
        Kcnt1(4) = "５等"
        Kcnt2(4) = 1
        Kcnt3(4) = False
        Kcnt4(4) = False

        Kcnt1(5) = "はずれ"
        Kcnt2(5) = 2
        Kcnt3(5) = False
        Kcnt4(5) = False
        For i = 6 To 15
            Kcnt1(i) = ""
            Kcnt2(i) = 2
            Kcnt3(i) = False
            Kcnt4(i) = False
        Next

        KeyStpUse = True
        FrzTime = 2

        初回登録 = False

        SPEED_W = 1
        SPEED_H = 1
        PFNM(0) = My.Application.Info.DirectoryPath & "/sample1.bmp"
        PFNM(1) = My.Application.Info.DirectoryPath & "/sample2.bmp"
        PFNM(2) = My.Application.Info.DirectoryPath & "/sample3.bmp"
        PFNM(3) = My.Application.Info.DirectoryPath & "/sample4.bmp"
        PFNM(4) = My.Application.Info.DirectoryPath & "/sample5.bmp"
        PFNM(5) = My.Application.Info.DirectoryPath & "/sample6.bmp"
        PFNM(6) = ""
        PFNM(7) = ""
        PFNM(8) = ""
        PFNM(9) = ""
        PFNM(10) = ""
        PFNM(11) = ""
        PFNM(12) = ""
        PFNM(13) = ""
        PFNM(14) = ""
        PFNM(15) = ""

        C7_Win1 = &H408000
        C7_Win2 = RGB(255, 255, 255)
        C7_Win_Name = "ＭＳ ゴシック"

        C7_Win_Bold = True
        C7_Win_Italic = False
        DINT9 = 10
        GInt5 = 20
        GReach5 = 10

        GReach6 = 3
        GInt7 = 5
        GReach7 = 3
        GReach8 = 10
        DINT10 = 10

        For i = 0 To 4
            RchPER(i) = 20
            TrRchPER(i) = 20
        Next

        PFNM2(0) = My.Application.Info.DirectoryPath & "/ww1.bmp"
        PFNM2(1) = My.Application.Info.DirectoryPath & "/ww2.bmp"
        PFNM2(2) = My.Application.Info.DirectoryPath & "/ww3.bmp"
        PFNM2(3) = My.Application.Info.DirectoryPath & "/ww4.bmp"
        PFNM2(4) = My.Application.Info.DirectoryPath & "/ww5.bmp"
        PFNM2(5) = My.Application.Info.DirectoryPath & "/ww6.bmp"
        PFNM2(6) = ""
        PFNM2(7) = ""
        PFNM2(8) = ""
        PFNM2(9) = ""
        PFNM2(10) = ""
        PFNM2(11) = ""
        PFNM2(12) = ""
        PFNM2(13) = ""
        PFNM2(14) = ""
        PFNM2(15) = ""

        ' Picture sizes are set only for kinds 0 to 5. Entries 6 to 15 keep whatever values they
        ' already held.
        For i = 0 To 5
            PI_W2(i) = 320
            PI_H2(i) = 320
            PI_WT2(i) = 4860
            PI_HT2(i) = 4860
        Next


        ' Sizes that depend on the screen, such as the base size, the drum area and the form size,
        ' all start at the primary screen's pixel size.
        GAM_W = GetSystemMetrics(SM_CXSCREEN)
        GAM_H = GetSystemMetrics(SM_CYSCREEN)

        BS_GAM_W = GAM_W
        BS_GAM_H = GAM_H

        DisPlayMode = 0
        ATAGAMuse = False
        LogUse = False
        DispStartNo = 99
        LogLvNo = 0
        ' MouseLimit is reset here, but KanriSet does not save it and KanriRead does not load it.
        MouseLimit = False
        Rollstg5 = 0
        Rollstg6 = 0
        Rollstg7 = 0

        BackGamUse = 0
        BackGamFnm = ""
        TopHyo = False

        WakuColBase = &HFF0000
        WakuUse = 0
        WakuCol(0) = &H800000
        WakuCol(1) = &HA20000
        WakuCol(2) = &HFF0000
        WakuCol(3) = &HFF
        WakuCol(4) = &H804000
        WakuCol(5) = &H4080
        WakuCol(6) = &HFF00
        WakuCol(7) = &HFFFF
        WakuCol(8) = &HFF
        WakuW = 16
        WakuInt1 = 20
        WakuInt2 = 10
        WakuInt3 = 5

        画面変更 = True
        DrmSizeCH = False
        DrmSizePt = 100
        ' DrmHL is the screen's width-to-height ratio in percent, rounded. For example, 1920 by
        ' 1080 gives 177.78 + 0.5, which Fix truncates to 178.
        DrmHL = Fix(((100 * GAM_W) / GAM_H) + 0.5)
        DrmHLKei = 1
        DrmItchCH = False
        DrmItchX = 0
        DrmItchY = 0
        DousaMode = 1
        Hcol = False
        Gamupd5 = True

        'DrmSizeX* はドラム専用の設定
        'DrmRat* は粒粒の元画像のサイズ
        'Drm* は上記を引き伸ばしたののサイズと位置

        DrmHLKeep = True
        DrmSizeXW = GAM_W
        DrmSizeXH = GAM_H
        DrmRatXW = GAM_W
        DrmRatXH = GAM_H
        CheckGamFnm = My.Application.Info.DirectoryPath & "/ww1.bmp"

        DrmXX1 = 0
        DrmYY1 = 0
        DrmXX2 = GAM_W
        DrmYY2 = GAM_H

        WStrTime = 3

        SgFlName = My.Application.Info.DirectoryPath & "\kztsk.csv"
        EnvFlnameW = My.Application.Info.DirectoryPath & "\env001.enk"
        EnvFlnameR = My.Application.Info.DirectoryPath & "\env001.enk"

        FormSizeA = True
        FormSizeX = GAM_W
        FormSizeY = GAM_H
        FormPlaceX = 0
        FormPlaceY = 0
        BorderCHG = False

        SlotFormName = "KUZIRADA SCREEN"
        GamHyoCtl = False

        ' The defaults are written to disk before the dialogs open. ShowDialog blocks until each
        ' form closes, so the final message appears only after both dialogs.
        KanriSet()

        Uty1 = MsgBox("抽選画像を作成をします！", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "ドラム画像設定")
        kkk_gamset2.ShowDialog()

        Uty1 = MsgBox("ドラム回転スピードを設定します。", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "ドラム回転設定")
        RollSpeedCheck = True
        RollCall = 0
        KZ_M5.ShowDialog()


        Uty1 = MsgBox("環境設定データを初期設定にしました！", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "環境設定の初期化")

    End Sub

    ''' <summary>
    ''' Resets the draw data to the default six kinds with 30 tickets and nothing drawn, then saves
    ''' it with DataSet.
    ''' </summary>
    Public Sub DataInit()
        Dim Uty1 As Long
        Dim i As Integer

        ' The shares are each count divided by the total of 30, rounded: 1/30 ≈ 0.033, 2/30 ≈
        ' 0.067, 5/30 ≈ 0.167, 7/30 ≈ 0.233 and 10/30 ≈ 0.333. KAK4 starts equal to KAK3.
        KAK1(0) = 1
        KAK2(0) = 0
        KAK3(0) = 0.033
        KAK4(0) = 0.033
        KAK1(1) = 2
        KAK2(1) = 0
        KAK3(1) = 0.067
        KAK4(1) = 0.067
        KAK1(2) = 5
        KAK2(2) = 0
        KAK3(2) = 0.167
        KAK4(2) = 0.167
        KAK1(3) = 5
        KAK2(3) = 0
        KAK3(3) = 0.167
        KAK4(3) = 0.167
        KAK1(4) = 7
        KAK2(4) = 0
        KAK3(4) = 0.233
        KAK4(4) = 0.233
        KAK1(5) = 10
        KAK2(5) = 0
        KAK3(5) = 0.333
        KAK4(5) = 0.333
        For i = 6 To 15
            KAK1(i) = 0
            KAK2(i) = 0
            KAK3(i) = 0
            KAK4(i) = 0
        Next
        Honsuu = 30
        Zansuu = 30

        Kakhen1 = 0
        Kakhen2 = 0
        SpKakType = 0
        For i = 0 To 15
            KAK_P1(i) = 0.0
            KAK_P2(i) = 0.0
            KAK_P3(i) = 0.0
            KAK_P4(i) = 0.0

            ATA_P1(i) = 0
            ATA_P2(i) = 0
            ATA_P3(i) = 0
            ATA_P4(i) = 0
        Next
        KaKuse2 = 0
        KaKuse3 = 0
        KaKuse4 = 0
        KaKuse5 = 0
        ' The strings convert to time-only Date values.
        STime1 = "00:00:00"
        ETime1 = "00:00:00"
        STime2 = "00:00:00"
        ETime2 = "00:00:00"
        STHon1 = 0
        ETHon1 = 0
        STHon2 = 0
        ETHon2 = 0

        DataSet()
        Uty1 = MsgBox("抽選データを初期設定にしました！", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "抽選データの初期化")

    End Sub

    ''' <summary>
    ''' One draw: SDX among the kinds with tickets left, by the chances KAK4, counted and saved with
    ''' DataSet; then the flash StpFrsh, the reach type StpReachsyu (0 for none) and the other
    ''' pictures of a reach, SDX2 and SDX3.
    ''' </summary>
    Public Sub 確率ADJ()
        Dim i As Integer
        Dim Tot As Single
        Dim Rv As Single
        Dim Per As Integer
        Dim Wt() As Short

        ' Randomize seeds the generator from the system timer, so each run gives a different
        ' sequence.
        Randomize()
        ' 残りのある種類だけで抽選（確率がすべて0なら均等）
        Tot = 0
        ' Tot is the sum of KAK4 over the kinds that still have tickets. Kinds with none left
        ' cannot be drawn.
        For i = 0 To Kind - 1
            If KAK1(i) > KAK2(i) Then Tot = Tot + KAK4(i)
        Next
        Rv = Rnd() * Tot
        ' Walks the eligible kinds, subtracting each chance from Rv until Rv falls inside one. For
        ' example, with the default chances and Rv = 0.15: 0.15 ≥ 0.033 leaves 0.117, 0.117 ≥
        ' 0.067 leaves 0.05, and 0.05 < 0.167 selects SDX = 2. If rounding lets Rv pass every
        ' kind, SDX stays at the last eligible kind.
        For i = 0 To Kind - 1
            If KAK1(i) > KAK2(i) And (KAK4(i) > 0 Or Tot <= 0) Then
                SDX = i
                If Rv < KAK4(i) Then Exit For
                Rv = Rv - KAK4(i)
            End If
        Next

        ' SDX is used as it stands. If no kind has tickets left, it keeps its value from the
        ' previous draw. Recomputing and saving at once keeps the chances on disk in step with
        ' each draw.
        KAK2(SDX) = KAK2(SDX) + 1
        CL_KEISAN()
        DataSet()

        StpFrsh = Kcnt3(SDX)

        ' リーチ
        StpReachsyu = 0
        ' Wt reads the selected weight array directly and is never written.
        If Kcnt4(SDX) Then
            Per = RchUpPtr
            Wt = TrRchPER
        Else
            Per = RchSyu
            Wt = RchPER
        End If
        ' A reach happens with probability Per percent, and only when there are at least two
        ' kinds. Otherwise StpReachsyu stays 0.
        If Kind >= 2 And Rnd() * 100 < Per Then
            Tot = 0
            ' Reach type 5, at index 4, is included only when Kind is at least 3.
            For i = 0 To 4
                If i < 4 Or Kind >= 3 Then Tot = Tot + Wt(i)
            Next
            Rv = Rnd() * Tot
            ' Same walk as for the kind, over the reach weights, skipping zero weights. For
            ' example, with all weights at 20 and Kind 6, Tot is 100. Rv = 45 leaves 25 after type
            ' 1 and 5 after type 2, then stops at type 3. If every weight is 0, StpReachsyu stays
            ' 0.
            For i = 0 To 4
                If (i < 4 Or Kind >= 3) And Wt(i) > 0 Then
                    StpReachsyu = i + 1
                    If Rv < Wt(i) Then Exit For
                    Rv = Rv - Wt(i)
                End If
            Next
        End If
        If Kind >= 2 Then
            ' The offset runs from 1 to Kind - 1 before wrapping, so SDX2 is never SDX. For
            ' example, with Kind 6 and SDX 4, the offsets 1 to 5 give 5, 0, 1, 2 and 3.
            SDX2 = (SDX + 1 + Int(Rnd() * (Kind - 1))) Mod Kind
        End If
        ' Draws again until the result differs from both SDX and SDX2. Requiring at least three
        ' kinds guarantees such a value exists, so the loop ends.
        If Kind >= 3 Then
            Do
                SDX3 = Int(Rnd() * Kind)
            Loop While SDX3 = SDX Or SDX3 = SDX2
        End If

    End Sub

    ''' <summary>
    ''' Adds the draw just made to the log LogFlName as one RTDATA record.
    ''' </summary>
    Public Sub LogWrite()
        Dim RT As RTDATA
        Dim fn As Integer = FreeFile()
        On Error GoTo LogWriteERR
        ' Random mode with a record length of Len(RT) lets FilePut address records by number. The
        ' file is created if it does not exist.
        FileOpen(fn, LogFlName, OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Default, Len(RT))
        ' The next record number is the count of whole records plus 1, so each call appends. For
        ' example, a file holding three records gives No = 4.
        Dim No As Long = LOF(fn) \ Len(RT) + 1
        RT.DRX1 = FNSX(No)
        RT.DR1 = FItm(SDX + 1)
        RT.DR2 = FItm(StpReachsyu)
        ' Both formats produce 8 characters, which matches the fixed widths of DR3 and DR4.
        RT.DR3 = Format(Now, "yy/MM/dd")
        RT.DR4 = Format(Now, "HH:mm:ss")
        RT.DR5 = Kcnt1(SDX)
        FilePut(fn, RT, No)
        FileClose(fn)
        Exit Sub
LogWriteERR:
        MsgBox("ログの書き込みに失敗しました！" + vbCrLf + Err.Description, MsgBoxStyle.Critical, "エラー")
        FileClose(fn)
    End Sub

    ''' <summary>
    ''' Empties the log.
    ''' </summary>
    Public Sub LogClr()
        Dim fn As Integer = FreeFile()
        On Error GoTo LogClrERR
        ' Opening in Output mode truncates the file to zero length. Closing it right away leaves
        ' an empty log, and the next LogWrite starts again at record 1.
        FileOpen(fn, LogFlName, OpenMode.Output)
        FileClose(fn)
        Exit Sub
LogClrERR:
        MsgBox("ログの消去に失敗しました！" + vbCrLf + Err.Description, MsgBoxStyle.Critical, "エラー")
        FileClose(fn)
    End Sub

End Module
