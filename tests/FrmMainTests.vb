' Drives the real frmMain; its private members are reached by reflection.
Public Class FrmMainTests

    ''' <summary>
    ''' Tests that exercise frmMain through two reflection helpers: Member reads a non-public
    ''' instance property by name (the form's controls), and Invoke calls a non-public instance
    ''' method with the given arguments. The first test saves image slot paths from one form, reads
    ''' them back in fresh forms, and checks that clearing a slot and saving again empties it. The
    ''' second test uses a timer to close dialogs and capture their captions around CheckSize. The
    ''' third test samples RandomNumber 500 times.
    ''' </summary>
    Private Shared Function Member(ByVal form As frmMain, ByVal name As String) As Object
        Return GetType(frmMain).GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form)
    End Function

    Private Shared Function Invoke(ByVal form As frmMain, ByVal name As String, ParamArray args() As Object) As Object
        Return GetType(frmMain).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, args)
    End Function

    <Fact>
    Public Sub SavedSlotsLoadBackAndAClearedSlotReplacesItsOldPath()
        Dim paths = {Path.Combine(Path.GetTempPath(), "slot1.jpg"), Path.Combine(Path.GetTempPath(), "slot4.jpg"), Path.Combine(Path.GetTempPath(), "slot10.jpg")}
        ' Slots 1, 4 and 10 cover the first slot, a middle one and the two-digit name, so
        ' "txtImage1" and "txtImage10" are both exercised.
        Dim slots = {1, 4, 10}
        Try
            Using form As New frmMain
                For i = 0 To 2
                    Member(form, "txtImage" & slots(i)).Text = paths(i)
                Next
                Invoke(form, "SaveImages")
            End Using
            ' A new form starts with empty controls, so any values seen here must come from
            ' LoadImages reading what SaveImages stored.
            Using form As New frmMain
                Invoke(form, "LoadImages")
                For i = 0 To 2
                    Assert.Equal(paths(i), Member(form, "txtImage" & slots(i)).Text)
                    Assert.Equal(paths(i), Member(form, "picImage" & slots(i)).ImageLocation)
                Next
                ' Saving with slot 4 cleared checks that an empty text replaces the old stored
                ' path, while slot 10 keeps its own.
                Member(form, "txtImage4").Text = ""
                Invoke(form, "SaveImages")
            End Using
            Using form As New frmMain
                Invoke(form, "LoadImages")
                Assert.Equal("", Member(form, "txtImage4").Text)
                Assert.Equal(paths(2), Member(form, "txtImage10").Text)
            End Using
        Finally
            ' DeleteSetting removes the stored section even when an assertion fails, so the next
            ' run starts with no saved slots.
            DeleteSetting("logonscreenrotator")
        End Try
    End Sub

    <Fact>
    Public Sub CheckSizeAcceptsUpTo255885BytesAndRefusesLargerWithAMessage()
        Dim file = Path.GetTempFileName()
        Dim shown As String = Nothing
        ' Every 100 ms tick closes each open form other than frmMain and records its caption in
        ' shown, which the size assertions then check.
        Dim closer As New Timer With {.Interval = 100}
        AddHandler closer.Tick, Sub()
                                    For Each box In Application.OpenForms.Cast(Of Form).Where(Function(f) TypeOf f IsNot frmMain).ToArray()
                                        shown = box.Text
                                        box.Close()
                                    Next
                                End Sub
        Try
            Using form As New frmMain
                closer.Start()
                ' New Byte(255884) has an upper bound of 255884, so the file is 255,885 bytes,
                ' exactly the accepted limit; New Byte(255999) below gives 256,000 bytes, 115 over
                ' it.
                System.IO.File.WriteAllBytes(file, New Byte(255884) {})
                Assert.True(Invoke(form, "CheckSize", file))
                Assert.Null(shown)

                System.IO.File.WriteAllBytes(file, New Byte(255999) {})
                Assert.False(Invoke(form, "CheckSize", file))
                Assert.Equal("Incorrect File Size", shown)
            End Using
        Finally
            closer.Dispose()
            System.IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub RandomNumberDrawsEverySlotFromOneToTen()
        Using form As New frmMain
            ' Both 1 and 10 must appear among the draws, so an upper bound that RandomNumber never
            ' returns fails Contains(10).
            Dim draws = Enumerable.Range(0, 500).Select(Function(n) form.RandomNumber(1, 10)).ToList()
            Assert.Contains(1, draws)
            Assert.Contains(10, draws)
            Assert.All(draws, Sub(n) Assert.InRange(n, 1, 10))
        End Using
    End Sub

End Class
