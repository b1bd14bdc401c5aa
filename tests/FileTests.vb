''' <summary>
''' Drives the main form and its browsers through whole file tasks, checking both what the lists
''' show and where the bytes end up on disk. Each test runs inside Ui.Run, puts files in the store
''' or in a folder outside it, and logs in. Before each click, it queues with Expect the answers to
''' every box and form that the click raises. Two views are checked: Listed gives the rows of the
''' current list as name:image index, and Seen gives the texts shown so far, in order. Vanish and
''' AddFile bundle steps that several tests share, and Arrived waits for files written by the
''' programs that Open and Beam start.
''' </summary>
Public Class FileTests
    Private Shared Function Listed(ByVal P As FrmP) As String()
        ' Rows come back as "text:image index" and sorted, so the assertions do not depend on the
        ' order the list was filled in; an encrypted movie, for example, shows as "movie.avi:6".
        Return P.lstView.Items.Cast(Of ListViewItem)().Select(Function(I) I.Text & ":" & I.ImageIndex).OrderBy(Function(T) T).ToArray()
    End Function

    ''' <summary>Waits for a file that another program writes.</summary>
    Private Shared Function Arrived(ByVal FileName As String) As Boolean
        ' Up to 100 checks 100 ms apart, about ten seconds in all; a file that exists but is still
        ' empty does not count, and if none arrives the loop ends and the function returns its
        ' default, False.
        For I = 1 To 100
            If File.Exists(FileName) AndAlso New FileInfo(FileName).Length > 0 Then Return True
            Threading.Thread.Sleep(100)
        Next
    End Function

    ''' <summary>
    ''' Lists a browser's folder, removes its subfolder Folder as another program would, then
    ''' opens that subfolder's row with Enter and answers the box that says it cannot be read.
    ''' </summary>
    Private Shared Sub Vanish(ByVal List As ListView, ByVal Load As Action, ByVal Folder As String)
        ' The list is loaded while the folder still exists, so the row that Enter opens points at
        ' a folder that is gone.
        Load()
        Directory.Delete(Folder)
        SelectItem(List, Path.GetFileName(Folder))
        ' The answer is queued before the key press, because the box appears during it.
        Expect(Press("OK"))
        PressKey(List, Keys.Enter)
        ' The last text shown names the folder, which ties the box to that row.
        Assert.Contains(Path.GetFileName(Folder), Seen.Last())
    End Sub

    ''' <summary>Tools > Add file or document, through the file browser and its search.</summary>
    Private Shared Sub AddFile(ByVal P As FrmP, ByVal Folder As String, ByVal Search As String)
        ' The handler runs on the browser form that MenuItem3 opens: it points the browser at the
        ' folder, lists it, starts the search and adds what was found; Type answers the search
        ' prompt with the first letters, and the two OKs answer the boxes that report the find and
        ' the hiding.
        Expect(Sub(F)
                   Dim B = DirectCast(F, FrmB)
                   B.txtPath.Text = Device(Folder)
                   B.LoadList()
                   B.lblSearch.PerformClick()
                   B.MenuItem2.PerformClick()
               End Sub, Type(Search), Press("OK"), Press("OK"))
        P.MenuItem3.PerformClick()
    End Sub

    <Fact>
    Sub ListsShowEachKindInItsOwnList()
        Ui.Run(Sub()
                   ' A picture and a document are stored plain, and a movie and a letter carry
                   ' their encrypted suffixes, which the lists drop while showing image 6.
                   Hide("photo.jpg") : Hide("report.doc") : Hide("movie.avi.tmnenc") : Hide("letter.doc.docenc")
                   ' The content is left empty, so the name Forum that the list shows can only
                   ' come from the encoded file name.
                   File.WriteAllText(Path.Combine(Store, Codes.Enc("Forum") & ".minf"), "")
                   Dim P = LogIn()
                   ' Index 0 holds pictures and media: photo.jpg with image 5, the encrypted movie
                   ' with image 6.
                   Assert.Equal({"movie.avi:6", "photo.jpg:5"}, Listed(P))
                   P.cmbType.SelectedIndex = 1
                   ' Index 1 holds documents: report.doc with image 1, the encrypted letter with
                   ' image 6.
                   Assert.Equal({"letter.doc:6", "report.doc:1"}, Listed(P))
                   P.cmbType.SelectedIndex = 2
                   ' Index 2 holds memberships, each with image 0.
                   Assert.Equal({"Forum:0"}, Listed(P))
               End Sub)
    End Sub

    <Fact>
    Sub AddFileFindsItByItsFirstLettersAndHidesIt()
        Ui.Run(Sub()
                   Dim Folder = Outside()
                   File.WriteAllText(Path.Combine(Folder, "alpha.txt"), "a")
                   ' The subfolder is for the second half, where Vanish deletes it after the
                   ' browser has listed it.
                   Directory.CreateDirectory(Path.Combine(Folder, "sub"))
                   Dim P = LogIn()
                   AddFile(P, Folder, "al")
                   ' Skipping the first three texts leaves the search prompt, the find and the
                   ' hiding message, in that order.
                   Assert.Equal({"Search", "File Found :" & vbCrLf & "alpha.txt", "File is hidden now."}, Seen.Skip(3))
                   ' The file is moved, not copied: its content is in the store and the original
                   ' is gone.
                   Assert.Equal("a", File.ReadAllText(Stored("alpha.txt")))
                   Assert.False(File.Exists(Path.Combine(Folder, "alpha.txt")))

                   ' A folder that is gone by the time it is opened: the browser says so and stays where it was.
                   File.WriteAllText(Path.Combine(Folder, "beta.txt"), "b")
                   Expect(Sub(F)
                              Dim B = DirectCast(F, FrmB)
                              B.txtPath.Text = Device(Folder)
                              ' Vanish loads the browser's list itself through the LoadList
                              ' delegate, then deletes sub and opens its row.
                              Vanish(B.lstItems, AddressOf B.LoadList, Path.Combine(Folder, "sub"))
                              ' The label still reads Browse, so the browser has not gone into the
                              ' missing folder.
                              Assert.Equal("Browse", B.lbl.Text)
                              SelectItem(B.lstItems, "beta.txt")
                              ' A file added by selection rather than search raises one box,
                              ' answered by the single OK queued after this handler.
                              B.MenuItem2.PerformClick()
                          End Sub, Press("OK"))
                   P.MenuItem3.PerformClick()
                   Assert.Equal("b", File.ReadAllText(Stored("beta.txt")))
               End Sub)
    End Sub

    <Fact>
    Sub SearchAfterAClickHidesTheFileItFound()
        Ui.Run(Sub()
                   ' Found is filled inside the handler and read after it returns.
                   Dim Folder = Outside(), Found As String = ""
                   ' The two names differ in their first two letters, "be" and "de", so the search
                   ' matches just one of them.
                   For Each N In {"beta.doc", "delta.png"} : File.WriteAllText(Path.Combine(Folder, N), N) : Next
                   Dim P = LogIn()
                   Expect(Sub(F)
                              Dim B = DirectCast(F, FrmB)
                              B.txtPath.Text = Device(Folder)
                              B.LoadList()
                              ' A click on the file listed first, then a search for the other one.
                              Dim Files = B.lstItems.Items.Cast(Of ListViewItem)().Where(Function(I) I.ImageIndex = 0).ToList()
                              Files(0).Selected = True
                              Found = Files(1).Text
                              ' Queued from inside the handler, these answers serve the boxes
                              ' raised by the search and add clicks below, starting with the first
                              ' two letters of Found for the prompt.
                              Expect(Type(Left(Found, 2)), Press("OK"), Press("OK"))
                              B.lblSearch.PerformClick()
                              B.MenuItem2.PerformClick()
                          End Sub)
                   P.MenuItem3.PerformClick()
                   ' The stored file is the searched one, not the clicked one.
                   Assert.Equal(Found, File.ReadAllText(Stored(Found)))
                   ' Only the clicked file is left behind in the folder.
                   Assert.Single(Directory.GetFiles(Folder))
               End Sub)
    End Sub

    <Fact>
    Sub AddAllFolderFilesMovesEachIntoTheStoreAndCancelStops()
        Ui.Run(Sub()
                   Dim Folder = Outside()
                   ' A png, a wav and a txt; later the first list shows only the first two.
                   For Each N In {"a.png", "b.wav", "c.txt"} : File.WriteAllText(Path.Combine(Folder, N), N) : Next
                   Dim P = LogIn()
                   Expect(Choose(Folder), Sub(F)
                                              Dim A = DirectCast(F, FrmAdd)
                                              ' Cancel is pressed while the run is going on: it takes effect before the next file.
                                              A.BeginInvoke(New MethodInvoker(AddressOf A.btnCancel.PerformClick))
                                              A.btnStart.PerformClick()
                                          End Sub)
                   P.MenuItem11.PerformClick()
                   ' All three files are still in the folder, so the cancelled run moved none.
                   Assert.Equal(3, Directory.GetFiles(Folder).Length)

                   ' A second run without cancel; the OK answers the box shown at its end.
                   Expect(Choose(Folder), Sub(F) DirectCast(F, FrmAdd).btnStart.PerformClick(), Press("OK"))
                   P.MenuItem11.PerformClick()
                   Assert.Empty(Directory.GetFiles(Folder))
                   For Each N In {"a.png", "b.wav", "c.txt"} : Assert.Equal(N, File.ReadAllText(Stored(N))) : Next
                   ' The text file went into the store too but belongs to the documents list, so
                   ' the first list shows only the picture (image 5) and the sound (image 4).
                   Assert.Equal({"a.png:5", "b.wav:4"}, Listed(P))
               End Sub)
    End Sub

    <Fact>
    Sub OpenHandsTheFileToTheHostsOpenerAndRefreshHidesItAgain()
        Ui.Run(Sub()
                   ' Log is the file checked below for the path that the opener received.
                   Dim Log = Opener()
                   ' The name has a space; the OpenNETCF Process.Start quotes it through HostPath
                   ' so it reaches xdg-open as one argument.
                   Hide("my song.mp3", "la")
                   Dim P = LogIn()
                   SelectItem(P, "my song.mp3")
                   P.MenuItem8.PerformClick()
                   Assert.True(Arrived(Log))
                   ' The file is opened from the Temp folder of the store under its plain name;
                   ' TrimEnd drops any trailing whitespace in the log.
                   Assert.Equal(Path.Combine(Store, "Temp", "my song.mp3"), File.ReadAllText(Log).TrimEnd())
                   ' Called directly with no sender or arguments, as a refresh of the current
                   ' list, which puts the opened file back.
                   P.cmbType_SelectedIndexChanged(Nothing, Nothing)
                   Assert.Equal("la", File.ReadAllText(Stored("my song.mp3")))
                   Assert.Empty(Directory.GetFiles(Path.Combine(Store, "Temp")))
               End Sub)
    End Sub

    <Fact>
    Sub AddingAFolderAfterOpeningAFileAsksOnlyAboutTheOpenOne()
        Ui.Run(Sub()
                   ' Both folders hold an alpha.txt with different contents, so the second add
                   ' meets a name already in the store.
                   Dim One = Outside(), Folder = Outside()
                   File.WriteAllText(Path.Combine(One, "alpha.txt"), "old")
                   File.WriteAllText(Path.Combine(Folder, "alpha.txt"), "new")
                   File.WriteAllText(Path.Combine(Folder, "beta.txt"), "b")
                   Dim P = LogIn()
                   ' The first alpha.txt goes in through search and is then opened from the
                   ' documents list.
                   AddFile(P, One, "al")
                   P.cmbType.SelectedIndex = 1
                   SelectItem(P, "alpha.txt")
                   ' Its result is not needed here.
                   Opener()
                   P.MenuItem8.PerformClick()
                   ' One Yes is queued for the single question about alpha.txt; beta.txt goes in
                   ' without a question.
                   Expect(Choose(Folder), Sub(F) DirectCast(F, FrmAdd).btnStart.PerformClick(), Press("Yes"), Press("OK"))
                   P.MenuItem11.PerformClick()
                   ' The second-last text is the overwrite question, with the name appended
                   ' directly after the question mark.
                   Assert.Equal("Overwrite old file?alpha.txt", Seen(Seen.Count - 2))
                   ' The new content wins, and the opened copy is no longer left in Temp.
                   Assert.Equal("new", File.ReadAllText(Stored("alpha.txt")))
                   Assert.Empty(Directory.GetFiles(Path.Combine(Store, "Temp")))
               End Sub)
    End Sub

    <Fact>
    Sub BeamSendsACopyOfTheFile()
        Ui.Run(Sub()
                   ' PATH is split on ':', the separator on this host, and the first directory
                   ' holding Beam.exe is used; First throws if none holds it.
                   Dim Beam = Environment.GetEnvironmentVariable("PATH").Split(":"c).First(Function(D) File.Exists(Path.Combine(D, "Beam.exe")))
                   Dim Sent = Path.Combine(Beam, "Beamed", "my card.png")
                   ' Deleting a copy left from an earlier run keeps Arrived from passing on a
                   ' stale file.
                   File.Delete(Sent)
                   Hide("my card.png", "card")
                   Dim P = LogIn()
                   SelectItem(P, "my card.png")
                   P.mnuBeam.PerformClick()
                   ' Beam.exe runs as a separate process, so the copy is waited for rather than
                   ' expected at once.
                   Assert.True(Arrived(Sent))
                   Assert.Equal("card", File.ReadAllText(Sent))
               End Sub)
    End Sub

    <Fact>
    Sub EncryptThenDecryptGivesTheFileBackByteForByte()
        Ui.Run(Sub()
                   ' Data(5000) has 5001 bytes, because VB array bounds run from 0 to the given
                   ' bound inclusive; seed 7 gives the same bytes on every run.
                   Dim Data(5000) As Byte
                   Call New Random(7).NextBytes(Data)
                   File.WriteAllBytes(Stored("data.bin"), Data)
                   Dim P = LogIn()
                   SelectItem(P, "data.bin")
                   Expect(Press("OK"))
                   ' Encrypting answers one OK; the plain file is replaced by data.bin.tmnenc, and
                   ' the row keeps its name with image 6.
                   P.mnuE.PerformClick()
                   Assert.False(File.Exists(Stored("data.bin")))
                   Assert.True(File.Exists(Stored("data.bin.tmnenc")))
                   Assert.Equal({"data.bin:6"}, Listed(P))

                   SelectItem(P, "data.bin")
                   ' Decrypting the same row asks Yes first, then OK.
                   Expect(Press("Yes"), Press("OK"))
                   P.mnuE.PerformClick()
                   ' Compared byte for byte over all 5001 bytes.
                   Assert.Equal(Data, File.ReadAllBytes(Stored("data.bin")))
                   Assert.False(File.Exists(Stored("data.bin.tmnenc")))
               End Sub)
    End Sub

    <Fact>
    Sub EncryptAllAndDecryptAllDoEveryDocument()
        Ui.Run(Sub()
                   Hide("a.doc", "first") : Hide("b.txt", "second")
                   Dim P = LogIn()
                   ' Index 1 is the documents list, which EncryptAll and DecryptAll work on.
                   P.cmbType.SelectedIndex = 1
                   ' One Yes confirms the whole run; no box follows for each file.
                   Expect(Press("Yes"))
                   P.mnuEn.PerformClick()
                   Assert.Equal({"a.doc:6", "b.txt:6"}, Listed(P))
                   ' Documents take the .docenc suffix, unlike the .tmnenc that mnuE gave
                   ' data.bin.
                   Assert.True(File.Exists(Stored("b.txt.docenc")))
                   Expect(Press("Yes"))
                   P.mnuDe.PerformClick()
                   Assert.Equal({"a.doc:1", "b.txt:1"}, Listed(P))
                   Assert.Equal("second", File.ReadAllText(Stored("b.txt")))
               End Sub)
    End Sub

    <Fact>
    Sub RenameStoresTheFileUnderTheNewName()
        Ui.Run(Sub()
                   Hide("old.png", "picture")
                   Dim P = LogIn()
                   SelectItem(P, "old.png")
                   ' Type answers the prompt for the new name.
                   Expect(Type("new.png"))
                   P.mnuRename.PerformClick()
                   Assert.Equal("picture", File.ReadAllText(Stored("new.png")))
                   Assert.False(File.Exists(Stored("old.png")))
                   ' The row shows the new name with the picture image.
                   Assert.Equal({"new.png:5"}, Listed(P))
               End Sub)
    End Sub

    <Fact>
    Sub DeleteAndDeleteAllRemoveFilesFromTheStore()
        Ui.Run(Sub()
                   Hide("a.png") : Hide("b.png") : Hide("c.png")
                   Dim P = LogIn()
                   SelectItem(P, "a.png")
                   ' Yes confirms the delete, and OK answers "File deleted.".
                   Expect(Press("Yes"), Press("OK"))
                   P.MenuItem10.PerformClick()
                   ' Skipping two texts leaves the question naming the file and the confirmation.
                   Assert.Equal({"Delete a.png?", "File deleted."}, Seen.Skip(2))
                   Assert.False(File.Exists(Stored("a.png")))
                   Expect(Press("Yes"), Press("OK"))
                   P.MenuItem12.PerformClick()
                   ' Or evaluates both sides, so neither b.png nor c.png may remain.
                   Assert.False(File.Exists(Stored("b.png")) Or File.Exists(Stored("c.png")))
                   Assert.Empty(P.lstView.Items)
               End Sub)
    End Sub

    <Fact>
    Sub UnHideAndUnHideAllPutFilesInTheChosenFolder()
        Ui.Run(Sub()
                   Dim Folder = Outside()
                   ' sub is for Vanish, and the folder's own b.png will clash with the hidden
                   ' b.png.
                   Directory.CreateDirectory(Path.Combine(Folder, "sub"))
                   File.WriteAllText(Path.Combine(Folder, "b.png"), "mine")
                   Hide("a.png", "A") : Hide("b.png", "B") : Hide("c.png", "C")
                   Dim P = LogIn()
                   SelectItem(P, "a.png")
                   Expect(Sub(F)
                              Dim B = DirectCast(F, FrmF)
                              B.txtPath.Text = Device(Folder)
                              ' Vanish works the same way on the folder picker's list.
                              Vanish(B.lst, AddressOf B.LoadList, Path.Combine(Folder, "sub"))
                              ' The path box is unchanged, so the picker stayed in the folder.
                              Assert.Equal(Device(Folder), B.txtPath.Text)
                              ' Choose(Folder) is itself a handler and is applied to the same form
                              ' to finish the pick.
                              Choose(Folder)(F)
                          End Sub, Press("OK"))
                   P.MenuItem9.PerformClick()
                   Assert.Equal("A", File.ReadAllText(Path.Combine(Folder, "a.png")))
                   ' The folder already holds a b.png: that one stays hidden, the rest go on.
                   Expect(Choose(Folder), Press("OK"), Press("OK"))
                   P.mnuUn.PerformClick()
                   ' The two OKs answer the failure for b.png and the end of the run.
                   Assert.Equal({"Unable to unHide b.png .", "Completed."}, Seen.Skip(Seen.Count - 2))
                   Assert.Equal("C", File.ReadAllText(Path.Combine(Folder, "c.png")))
                   ' The folder's own b.png is not overwritten.
                   Assert.Equal("mine", File.ReadAllText(Path.Combine(Folder, "b.png")))
                   ' Only b.png is left in the store's list.
                   Assert.Equal({"b.png:5"}, Listed(P))
               End Sub)
    End Sub

    <Fact>
    Sub PropertiesShowNameSizeAndType()
        Ui.Run(Sub()
                   ' 2048 bytes is exactly 2 KB, plan.doc.docenc holds one byte, and readme has no
                   ' extension.
                   Hide("notes.txt", New String("x"c, 2048)) : Hide("plan.doc.docenc", "x") : Hide("readme")
                   Dim P = LogIn()
                   Dim Shown As New List(Of String)
                   Dim Read As Action(Of Form) = Sub(F)
                                                     Dim Fp = DirectCast(F, FrmFProperties)
                                                     ' Name, size and type are read from the properties
                                                     ' form and joined with |, then the form is closed.
                                                     Shown.Add(Fp.lblFile.Text & "|" & Fp.lblSize.Text & "|" & Fp.lblType.Text)
                                                     F.Close()
                                                 End Sub
                   P.cmbType.SelectedIndex = 1
                   For Each N In {"notes.txt", "plan.doc"}
                       SelectItem(P, N)
                       Expect(Read)
                       P.MenuItem19.PerformClick()
                   Next
                   ' plan.doc is shown without its suffix, its single byte as "1 Byte", and its
                   ' type as an encrypted DOC.
                   Assert.Equal({"notes.txt|2 KB|TXT File", "plan.doc|1 Byte|Encrypted DOC File"}, Shown)

                   ' A name with no extension has no type to show: the file is left closed.
                   P.cmbType.SelectedIndex = 0
                   SelectItem(P, "readme")
                   Expect(Press("OK"))
                   ' One OK answers the box for the file without an extension.
                   P.MenuItem19.PerformClick()
                   Assert.Equal("Make sure the file is not open in the background.", Seen.Last())
                   ' FileShare.None makes this open throw if any handle to the file is still held.
                   File.Open(Stored("readme"), FileMode.Open, FileAccess.ReadWrite, FileShare.None).Close()
               End Sub)
    End Sub
End Class
