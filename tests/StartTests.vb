''' <summary>
''' The start: frmMain loads the column titles and opens the patient window on the first patient.
''' </summary>
Public Class StartTests
    Public Sub New()
        ' Reset also reloads the column titles into Globals.
        TestDb.Reset()
    End Sub

    <Fact>
    Public Sub Start_opens_the_patient_window_on_the_first_patient()
        Dim f As New frmMain
        f.Show()
        Application.DoEvents()
        Try
            ' Starting the main form loads the column titles.
            Assert.True(Globals.Spaltendaten.Rows.Count > 0)
            Dim p = f.MdiChildren.OfType(Of Patient).Single
            Assert.Equal(1, p.PatientNr)
            Assert.StartsWith("1 ", p.Text)
            Assert.Contains(TestDb.Scalar("select name from privat where nrprivat=1").ToString, p.Text)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Image_buttons_and_tree_icons_can_be_seen()
        Dim p As New Patient
        p.Show()
        Try
            ' The quit button's image and the first tree icon are each sampled at two pixels: both
            ' must be opaque and differ, so neither image is blank or flat.
            For Each img As Drawing.Bitmap In {p.tsbtnquit.Image, p.Behandlung1.treebehandlungen.ImageList.Images(0)}
                Assert.Equal({255, 255}, {img.GetPixel(0, 0).A, img.GetPixel(8, 8).A})
                Assert.NotEqual(img.GetPixel(0, 0), img.GetPixel(8, 8))
            Next
        Finally
            p.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Beenden_closes_the_program()
        Dim f As New frmMain
        f.Show()
        Application.DoEvents()
        ' Beenden must dispose the main form.
        f.BeendenToolStripMenuItem.PerformClick()
        Application.DoEvents()
        Assert.True(f.IsDisposed)
    End Sub
End Class
