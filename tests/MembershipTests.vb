''' <summary>
''' Checks the membership records kept in the store as .minf files: adding, editing and deleting
''' them through the membership form, and opening one from the main list with the keyboard. Saved
''' reads the records back from disk, so each step is checked against the file content and not only
''' against the list.
''' </summary>
Public Class MembershipTests
    Private Shared Function Saved() As String()
        ' Each .minf file is split on "••", each field is decoded with Codes.Dec, and the fields
        ' are joined with |; a record written from Forum, me, pw and notes reads back as
        ' "Forum|me|pw|notes".
        Return Directory.GetFiles(Store, "*.minf").Select(Function(F) String.Join("|", Split(File.ReadAllText(F), "••").Select(AddressOf Codes.Dec))).ToArray()
    End Function

    <Fact>
    Sub MembershipIsAddedChangedAndDeleted()
        Ui.Run(Sub()
                   Dim P = LogIn()
                   Expect(Sub(F)
                              Dim M = DirectCast(F, FrmMembership)
                              ' The first save, with every box empty, is refused with a box that
                              ' the OK queued after the handler answers.
                              M.MenuItem2.PerformClick()
                              M.txtType.Text = "Forum" : M.txtUser.Text = "me" : M.txtPass.Text = "pw" : M.txtNotes.Text = "notes"
                              M.MenuItem2.PerformClick()
                          End Sub, Press("OK"))
                   P.MenuItem4.PerformClick()
                   Assert.Equal("Please enter the membership type first.", Seen.Last())
                   Assert.Equal({"Forum|me|pw|notes"}, Saved())

                   P.cmbType.SelectedIndex = 2
                   SelectItem(P, "Forum")
                   Expect(Sub(F)
                              Dim M = DirectCast(F, FrmMembership)
                              ' Appending 2 to the stored user name changes just one field.
                              M.txtUser.Text = M.txtUser.Text & "2"
                              M.MenuItem2.PerformClick()
                          End Sub)
                   P.MenuItem8.PerformClick()
                   ' Saved still holds one record, so the edit rewrote the same file.
                   Assert.Equal({"Forum|me2|pw|notes"}, Saved())

                   SelectItem(P, "Forum")
                   Expect(Press("Yes"), Press("OK"))
                   P.MenuItem10.PerformClick()
                   Assert.Equal("Membership information deleted.", Seen.Last())
                   Assert.Empty(Saved())
                   Assert.Empty(P.lstView.Items)
               End Sub)
    End Sub

    <Fact>
    Sub EnterOpensTheSelectedMembershipOnceAndLeftSwitchesTheList()
        Ui.Run(Sub()
                   ' Written by hand in the form that Saved reads: encoded fields joined by "••",
                   ' in a file named by the encoded type.
                   File.WriteAllText(Path.Combine(Store, Codes.Enc("Forum") & ".minf"), String.Join("••", {"Forum", "me", "pw", ""}.Select(AddressOf Codes.Enc)))
                   Dim P = LogIn()
                   P.cmbType.SelectedIndex = 2
                   SelectItem(P, "Forum")
                   Expect(Sub(F) F.Close())
                   PressKey(P.lstView, Keys.Enter)
                   ' Skipping two texts leaves only the membership form's title, so Enter opened
                   ' it once.
                   Assert.Equal({"Membership"}, Seen.Skip(2))
                   PressKey(P.lstView, Keys.Left)
                   ' Left moves the list choice from index 2 to 1.
                   Assert.Equal(1, P.cmbType.SelectedIndex)
                   ' Nothing is selected in the documents list: Enter opens nothing.
                   PressKey(P.lstView, Keys.Enter)
                   ' The count stays at 3.
                   Assert.Equal(3, Seen.Count)
               End Sub)
    End Sub
End Class
