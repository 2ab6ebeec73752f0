''' <summary>Applying a coverage to the pitch models, and the HQ turf.</summary>
Public Class ApplyTests
    ''' <summary>
    ''' Reads the loose wear-pattern file number n in the game's pitch folder as text, so it can be
    ''' compared with a bundled rx3 file.
    ''' </summary>
    Function Slot(game As String, n As Integer) As String
        Return Loose(game, "pitchwearpattern_" & n & "_textures.rx3")
    End Function

    ''' <summary>
    ''' Selecting a coverage loads a new After preview in the background, so Pictures waits for that
    ''' load, and fails on a load error, before Applica is clicked.
    ''' </summary>
    Sub Apply(w As MainWindow, coverage As Integer)
        Pictures(Sub() w.CovList.SelectedIndex = coverage, w.After)
        w.Applica.PerformClick()
    End Sub

    <Fact>
    Sub ApplyWritesTheCoverageToBothModels()
        Dim game = Install()
        Using w = Open()
            w.Prepare.PerformClick()
            Apply(w, 3)
            ' Without Q_1gk checked, the 2gk files are used, and coverage 3 maps to heavy.rx3 on
            ' all five slots.
            For Each n In {3, 4, 6, 7, 8}
                Assert.Equal(Bundled("rx3/2gk/heavy.rx3"), Slot(game, n))
            Next
            Assert.Equal(100, w.Progress.Value)
            Assert.Equal("Selected field succesfully Applied!", w.Status.Text)
        End Using
    End Sub

    <Fact>
    Sub ApplyFollowsQualityAndModelsAndRestoresEachOriginal()
        Dim game = Install()
        Using w = Open()
            Apply(w, 5)
            ' Apply(w, 5) has put 2gk clean into every slot. With 1gk and only model 1 checked,
            ' Apply(w, 1) rewrites just slots 3 and 4, so 6, 7 and 8 keep the clean files.
            w.Q_1gk.Checked = True
            w.PModel2.Checked = False
            Apply(w, 1)
            For Each n In {3, 4}
                Assert.Equal(Bundled("rx3/1gk/slightly.rx3"), Slot(game, n))
            Next
            For Each n In {6, 7, 8}
                Assert.Equal(Bundled("rx3/2gk/clean.rx3"), Slot(game, n))
            Next
            w.PModel2.Checked = True
            ' Coverage 0 puts back the EA original of each slot.
            Apply(w, 0)
            For Each n In {3, 4, 6, 7, 8}
                Assert.Equal(Bundled("rx3/ea/pitchwearpattern_" & n & "_textures.rx3"), Slot(game, n))
            Next
        End Using
    End Sub

    <Fact>
    Sub HQTurfUnlocksAndWritesThePitchColoursOnce()
        Dim game = Install()
        Using w = Open()
            w.HQTurf.Checked = True
            Apply(w, 2)
            ' HQ turf removes every pitchcolor entry from the data3.bh index and writes hqturf.rx3
            ' to pitchcolor 1 to 5.
            Assert.DoesNotContain(File.ReadAllLines(game & "data3.bh"), Function(entry) entry.Contains("pitchcolor"))
            For n = 1 To 5
                Assert.Equal(Bundled("rx3/turf/hqturf.rx3"), Loose(game, "pitchcolor_" & n & "_textures.rx3"))
            Next
            ' pitchcolor_1 is loose now, so the next Apply leaves the turf files alone.
            File.WriteAllText(game & "data/sceneassets/pitch/pitchcolor_2_textures.rx3", "changed")
            w.Applica.PerformClick()
            Assert.Equal("changed", Loose(game, "pitchcolor_2_textures.rx3"))
        End Using
    End Sub
End Class
