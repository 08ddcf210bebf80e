Option Compare Text

Module A_start

    Public PreSikicode As String        ' ID登録時の識別コード

    ''' <summary>
    ''' Reads KANRI.REC, as k_id's CmdUpd writes it: the registered ID into UserID, then the
    ''' identification code it was registered under into PreSikicode. With no file, or one that
    ''' does not read, the ID is "SampleID" and the code is empty.
    ''' </summary>
    Public Sub IDRead()
        Dim ff As Integer = FreeFile()
        On Error GoTo errexit
        FileClose(ff)
        FileOpen(ff, My.Application.Info.DirectoryPath & "\KANRI.REC", OpenMode.Input)
        Input(ff, UserID)
        Input(ff, PreSikicode)
        FileClose(ff)
        Exit Sub
errexit:
        FileClose(ff)
        UserID = "SampleID"
        PreSikicode = ""
    End Sub

End Module
