Imports System.IO
Imports EvdeTec.TYPES
Imports Xunit

Public Class ScriptTests

    Private Shared Function LoadText(pScript As TBASScriptScriptType, pText As String) As WellaVan.GLBReturnCode
        ' Load reads from a stream, so the script text is handed over as UTF-8 bytes.
        Return pScript.Load(New MemoryStream(Text.Encoding.UTF8.GetBytes(pText)))
    End Function

    <Fact>
    Public Sub ScriptCopiesCreatesZipsAndDeletes()
        ' A new folder under the temp path, removed again in Finally whatever the asserts do.
        Dim lRoot = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Dim lIn = Path.Combine(lRoot, "in")
        Directory.CreateDirectory(lIn)
        File.WriteAllText(Path.Combine(lIn, "a.txt"), "A")
        File.WriteAllText(Path.Combine(lIn, "b.log"), "B")
        File.WriteAllText(Path.Combine(lIn, "c.txt"), "C")
        Dim lScript As New TBASScriptScriptType
        ' Each line is a command name followed by "|@|"-separated KEY=VALUE arguments. A
        ' VARIABLE's name is used later as [@NAME], and [$LF] in DATA becomes a line feed. The
        ' COPY mask *.txt with c.txt excluded lets only a.txt through.
        Dim lText = String.Join(vbLf,
            $"VARIABLE|@|NAME=ROOT|@|VALUE={lRoot}",
            "VARIABLE|@|NAME=WHO|@|VALUE=Ann",
            "COPY|@|SOURCE=[@ROOT]/in|@|DESTINATION=[@ROOT]/out|@|MASK=*.txt|@|EXCLUDE=c.txt",
            "CREATEFILE|@|DESTINATION=[@ROOT]/out|@|FILENAME=hello.txt|@|DATA=Hi [@WHO][$LF]bye",
            "ZIPFOLDER|@|SOURCE=[@ROOT]/out|@|DESTINATION=[@ROOT]/zip|@|FILENAME=out.zip",
            "DELETEFOLDER|@|PATH=[@ROOT]/in|@|RECURSIVE=True")
        Try
            ' Load returns 0 for text it could parse, and Run then carries out the commands in
            ' their order.
            Assert.Equal(0, LoadText(lScript, lText).ReturnCode)
            Dim lResult = lScript.Run()
            Assert.Equal(0, lResult.ReturnCode)
            Assert.Equal("A", File.ReadAllText(Path.Combine(lRoot, "out", "a.txt")))
            Assert.False(File.Exists(Path.Combine(lRoot, "out", "b.log")))
            Assert.False(File.Exists(Path.Combine(lRoot, "out", "c.txt")))
            Assert.Equal("Hi Ann" & vbLf & "bye", File.ReadAllText(Path.Combine(lRoot, "out", "hello.txt")))
            Using lZip = Compression.ZipFile.OpenRead(Path.Combine(lRoot, "zip", "out.zip"))
                ' ZIPFOLDER runs after CREATEFILE, so the zip holds a.txt and hello.txt. The entry
                ' names are sorted before the compare.
                Assert.Equal({"a.txt", "hello.txt"}, lZip.Entries.Select(Function(e) e.Name).OrderBy(Function(n) n).ToArray())
            End Using
            ' DELETEFOLDER with RECURSIVE=True removes "in" together with its files.
            Assert.False(Directory.Exists(lIn))
        Finally
            Directory.Delete(lRoot, True)
        End Try
    End Sub

    <Fact>
    Public Sub IgnoredErrorsAndExcludedNamesLeaveTargetsAlone()
        Dim lRoot = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Dim lIn = Path.Combine(lRoot, "in")
        Dim lOut = Path.Combine(lRoot, "out")
        Directory.CreateDirectory(lIn)
        Directory.CreateDirectory(lOut)
        ' The sources are a, c and d, while out already holds c.txt and hello.txt with old text.
        For Each lName In {"a", "c", "d"}
            File.WriteAllText(Path.Combine(lIn, lName & ".txt"), lName.ToUpper())
        Next
        File.WriteAllText(Path.Combine(lOut, "c.txt"), "old C")
        File.WriteAllText(Path.Combine(lOut, "hello.txt"), "old")
        Dim lScript As New TBASScriptScriptType
        ' The first COPY excludes c.txt and d.txt and copies only a.txt. The second COPY copies
        ' d.txt and fails on the existing c.txt, and the CREATEFILE fails on the existing
        ' hello.txt. IGNOREERRORS lets both failures pass.
        Dim lText = String.Join(vbLf,
            $"VARIABLE|@|NAME=ROOT|@|VALUE={lRoot}|@|READONLY",
            "COPY|@|SOURCE=[@ROOT]/in|@|DESTINATION=[@ROOT]/out|@|MASK=*.txt|@|EXCLUDE=c.txt;d.txt|@|DELETEBEFORECOPY=True",
            "COPY|@|SOURCE=[@ROOT]/in|@|DESTINATION=[@ROOT]/out|@|MASK=*.txt|@|IGNOREERRORS=True",
            "CREATEFILE|@|DESTINATION=[@ROOT]/out|@|FILENAME=hello.txt|@|DATA=new|@|IGNOREERRORS=True")
        Try
            Assert.Equal(0, LoadText(lScript, lText).ReturnCode)
            ' Run still returns 0, because the failures were ignored.
            Assert.Equal(0, lScript.Run().ReturnCode)
            Assert.Equal("A", File.ReadAllText(Path.Combine(lOut, "a.txt")))
            ' The excluded c.txt wasn't deleted by DELETEBEFORECOPY, and the second COPY didn't
            ' overwrite it.
            Assert.Equal("old C", File.ReadAllText(Path.Combine(lOut, "c.txt")))
            Assert.Equal("D", File.ReadAllText(Path.Combine(lOut, "d.txt")))
            Assert.Equal("old", File.ReadAllText(Path.Combine(lOut, "hello.txt")))
        Finally
            Directory.Delete(lRoot, True)
        End Try
    End Sub

    <Fact>
    Public Sub EmptyRecordListsAndFileCopyPartsGoThroughTheirForms()
        Dim lRows As New EXT.TBASTreeh01CollObsExt
        ' An empty list's text reads back as an empty list.
        Assert.Empty(lRows.Deserialize(New EXT.TBASTreeh01CollObsExt().Serialize()))
        Dim lRow As New EXT.TBASTreeh01Ext
        lRow.FillType(New STRUCT.TBASTREEH01Struct With {.fldPointerCd = "C"})
        ' A tree row with only fldPointerCd set gives five fields, with "C" as the fourth.
        Assert.Equal("|@||@||@|C|@|", lRow.Serialize())
        ' Adding to the shallow clone must leave lRows empty.
        lRows.ShallowClone().Add(lRow)
        Assert.Empty(lRows)
        Dim lPart As New TBASFileCopyType With {.FilePath = "a.zip", .PartIdx = 2, .TotalParts = 3, .TotalSize = 5, .PartSize = 2, .PartData = New Byte() {7, 8}}
        ' Here FillStructThrift takes no argument and returns the struct.
        Dim lStruct As Object = lPart.FillStructThrift()
        Dim lBack As New TBASFileCopyType
        lBack.FillTypeThrift(lStruct)
        ' String.Concat of the bytes {7, 8} gives "78", so all six values are compared as strings
        ' in one array.
        Assert.Equal({"a.zip", "2", "3", "5", "2", "78"}, {lBack.FilePath, lBack.PartIdx.ToString(), lBack.TotalParts.ToString(), lBack.TotalSize.ToString(), lBack.PartSize.ToString(), String.Concat(lBack.PartData)})
    End Sub

    Private Shared Function SavedLines(pScript As TBASScriptScriptType) As String()
        ' Collects the variable lines first and the command lines after, each as GetCommandLine
        ' writes it.
        Return pScript.Variables.Cast(Of TBASScriptCommandType).Concat(pScript.Commands).Select(
            Function(c)
                Dim lLine = String.Empty
                c.GetCommandLine(lLine)
                Return lLine
            End Function).ToArray()
    End Function

    <Fact>
    Public Sub ScriptSavedBackLoadsUnchanged()
        Dim lLines = {
            "VARIABLE|@|NAME=ANSWER|@|VALUE=0",
            "COPY|@|SOURCE=s|@|DESTINATION=d|@|MASK=*.*|@|CANOVERWRITE=True",
            "CREATEFILE|@|DESTINATION=d|@|FILENAME=f.txt|@|DATA=x[$CR][$LF]y|@|DELETEBEFOREOVERWRITE=True",
            "DELETEFOLDER|@|PATH=p|@|RECURSIVE=True",
            "ZIPFOLDER|@|SOURCE=s|@|DESTINATION=d|@|FILENAME=z.zip",
            "MSGBOX|@|TITLE=t|@|MESSAGE=m|@|BUTTONS=YesNo|@|RESULTVARIABLE=ANSWER"}
        Dim lFirst As New TBASScriptScriptType
        LoadText(lFirst, String.Join(vbLf, lLines))
        Dim lCommands As New TBASScriptCommandCollObsType
        ' The variables and commands go into one collection, variables first, so the second Load
        ' is given command objects instead of text.
        For Each lCommand In lFirst.Variables.Cast(Of TBASScriptCommandType).Concat(lFirst.Commands)
            lCommands.Add(lCommand)
        Next
        Dim lSecond As New TBASScriptScriptType
        Dim lParsed = 0
        AddHandler lSecond.CommandParseFinished, Sub() lParsed += 1
        Assert.Equal(0, lSecond.Load(lCommands).ReturnCode)
        ' Five raises match the five commands, and the VARIABLE line is not counted among them.
        Assert.Equal(5, lParsed)

        ' Index 4 is the MSGBOX. Its RESULTVARIABLE must resolve to the very ANSWER variable
        ' object of the second script.
        Dim lMessageBox = CType(lSecond.Commands(4), TBASScriptCommandMessageBoxType)
        Assert.Equal(MsgBoxStyle.YesNo, lMessageBox.Buttons)
        Assert.Same(lSecond.Variables(0), lMessageBox.ResultVariable)
        ' The first five lines save back word for word. The MSGBOX line is only checked to save
        ' alike from both scripts.
        Assert.Equal(lLines.Take(5), SavedLines(lFirst).Take(5))
        Assert.Equal(SavedLines(lFirst), SavedLines(lSecond))
    End Sub

    <Fact>
    Public Sub MailAddressListsSplitOnCommaOrSemicolon()
        Dim lBook As New TBASEmailCollObsType
        ' A second Initialize adds to the list, and both "," and ";" split addresses.
        lBook.Initialize("a@x.be,b@x.be")
        lBook.Initialize("c@x.be;d@x.be")
        lBook(1).IsChecked = False
        Assert.Equal("a@x.be;c@x.be;d@x.be;", lBook.CheckedToString())
        Assert.False(lBook.IsAllSelected())
    End Sub

End Class
