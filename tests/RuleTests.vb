''' <summary>
''' Checks the plain helpers directly, without forms: name codes and their reading back, size text,
''' browser path steps and the entry counts of the two language tables.
''' </summary>
Public Class RuleTests
    <Fact>
    Sub EncWritesCodesAndDecReadsThemBack()
        ' 65, 98, 32 and 46 are the character codes of A, b, space and dot, joined by spaces.
        Assert.Equal("65 98 32 46", Codes.Enc("Ab ."))
        Assert.Equal("•1078 •63 233", Codes.Enc("ж?é"))
        For Each Name In {"Ab .", "ж?é", "report.doc.docenc", ""}
            Assert.Equal(Name, Codes.Dec(Codes.Enc(Name)))
        Next
        ' Text that is not all codes reads back as "", not as part of a name.
        Assert.Equal("", Codes.Dec("65 x 66"))
        Assert.Equal("", Codes.Dec("Hide my stuff.exe"))
    End Sub

    <Fact>
    Sub GetSizeStepsUpAUnitAt1024()
        ' 1048575 is one byte under 1 MB and shows as 1023 KB, so sizes are cut down, not rounded.
        Assert.Equal({"1023 Byte", "1 KB", "1023 KB", "1 MB", "1023 MB", "1 GB"},
                     {1023, 1024, 1048575, 1048576, 1073741823, 1073741824}.Select(AddressOf Codes.GetSize))
    End Sub

    <Fact>
    Sub BrowserPathsGoUpOneAndNameTheLastSegment()
        Assert.Equal("\a\", FBrowse.UpOne("\a\b\"))
        Assert.Equal("\", FBrowse.UpOne("\a\"))
        Assert.Equal("b", FBrowse.GetName("\a\b"))
        ' Both / and \ end a segment.
        Assert.Equal("b.txt", FBrowse.GetName("\a\/b.txt"))
    End Sub

    <Fact>
    Sub EnglishAndArabicTablesHaveTheSameEntries()
        Assert.Equal(Split(Languages.LangEnglish, "<•>").Length, Split(Languages.LangArabic, "<•>").Length)
    End Sub
End Class
