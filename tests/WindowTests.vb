' Checks the window's caption, its preview pictures and when Applica is enabled. Test
' parallelization is turned off for the whole assembly because every test class shares
' process-wide state through the Window module: MONO_REGISTRY_PATH, the current directory, and the
' Install Dir value that Install and Uninstall write. Other state is shared too, such as
' Application.OpenForms, which Browse searches.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class WindowTests
    <Fact>
    Sub OpenShowsCaptionAndThePictures()
        Using w = Open()
            ' Reads the private instance fields Titolo and Ver by reflection. The caption must be
            ' Titolo, " v", then Ver.
            Dim field = Function(name As String) GetType(MainWindow).GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(w)
            Assert.Equal(field("Titolo") & " v" & field("Ver"), w.Text)
            For Each box In {w.After, w.PitchImageModel1, w.PitchImageModel2}
                Assert.True(File.Exists(box.ImageLocation), box.ImageLocation)
            Next
        End Using
    End Sub

    <Fact>
    Sub EachCoverageShowsItsOwnPreview()
        Using w = Open()
            ' Seeded with the first preview. HashSet.Add returns False on a repeat, so every
            ' coverage must show a location not shown before.
            Dim shown As New HashSet(Of String) From {w.After.ImageLocation}
            For i = 0 To w.CovList.Items.Count - 1
                Dim index = i
                Pictures(Sub() w.CovList.SelectedIndex = index, w.After)
                Assert.True(shown.Add(w.After.ImageLocation), w.After.ImageLocation)
            Next
            Assert.True(w.Applica.Enabled)
            Assert.Equal("Ready to Apply selected Coverage.", w.Status.Text)
        End Using
    End Sub

    <Fact>
    Sub ApplyIsDisabledOnlyWhenNoPitchModelIsChecked()
        Using w = Open()
            ' Applica stays enabled while at least one model is checked. Both on gives enabled,
            ' both off gives disabled, and PModel1 alone gives enabled again.
            w.CovList.SelectedIndex = 1
            w.PModel1.Checked = False
            Assert.True(w.Applica.Enabled)
            w.PModel2.Checked = False
            Assert.False(w.Applica.Enabled)
            w.PModel1.Checked = True
            Assert.True(w.Applica.Enabled)
        End Using
    End Sub
End Class
