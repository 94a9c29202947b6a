''' <summary>
''' Writes a fixed-format COPY member to a temporary file and reads it with GetCopyData. Comment
''' lines, the group item and the 88-level are skipped. A non-numeric sequence area, the
''' identification area, an entry continued over two lines, lowercase pic, PICTURE, FILLER, N and an
''' edited picture all still give items, seven in all, with slot 0 left empty. Once the file is
''' deleted, a second read returns False and leaves no items.
''' </summary>
Public Class clsGetCopyTests

    <Fact>
    Public Sub GetCopyData_ReadingRules()
        Dim sCpyFile As String = IO.Path.GetTempFileName()
        IO.File.WriteAllLines(sCpyFile, {
            "000100* F-CMT          PIC X(99).",
            "000200/ F-PAGE         PIC X(99).",
            "000300 01  REC.",
            "000400     05  F-X        PIC X(10).".PadRight(72) & "REC00001",
            "A00500     05  F-XXX      pic xxx.",
            "000600     05  F-NUM      PICTURE 9(3)V99.",
            "000700     05  F-SGN      PIC S9(07)",
            "000800                    VALUE ZERO.",
            "000900     05  FILLER     PIC N(5).",
            "001000     05  F-GRP.",
            "001100         10  F-FLG  PIC X.",
            "001200             88  F-ON   VALUE ""1"".",
            "001300     05  F-EDT      PIC ZZ9."})
        Dim clsCopy As New clsGetCopy.clsGetCopy()
        clsCopy.Clear()
        clsCopy.ptyCpyFile = sCpyFile
        Assert.True(clsCopy.GetCopyData(False))
        Assert.Equal(7, clsCopy.ptyFldCount())
        Assert.Null(clsCopy.typFld(0).FldName)
        Assert.Equal("F-X:X:10 F-XXX:X:3 F-NUM:9:5 F-SGN:S:7 FILLER:N:10 F-FLG:X:1 F-EDT:Z:3",
                     String.Join(" ", clsCopy.typFld.Skip(1).Select(Function(typ) typ.FldName & ":" & typ.FldType & ":" & typ.FldByte)))
        '読めないファイルでは前の項目を残さない
        IO.File.Delete(sCpyFile)
        Assert.False(clsCopy.GetCopyData(False))
        Assert.Equal(0, clsCopy.ptyFldCount())
    End Sub

End Class
