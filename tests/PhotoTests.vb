''' <summary>
''' Drives frmMain as a user would: each test shows the form and works in a fresh temporary folder
''' of generated JPEGs, then acts through AddPhotos, CreatePage or Answer, whose timer confirms or
''' cancels each dialog and returns the messages seen. The photos are made in different sizes so
''' that the preview and the copies can be told apart. The creation tests check several things. Only
''' checked photos are written, as photo1, photo2 in list order under the page's _files folder.
''' Success empties the list, and a second run overwrites the same copies. A deleted source shows
''' the error message and keeps the list.
''' </summary>
Public Class PhotoTests
    <Fact>
    Public Sub AddPhotosListsThemCheckedWithoutExtensionAndCancelAddsNothing()
        Dim dir = NewFolder()
        Using main As New photopage.frmMain()
            main.Show()
            AddPhotos(main, MakePhoto(dir, "beach", 4, 3), MakePhoto(dir, "hills", 2, 5))
            Assert.Equal({"beach", "hills"}, main.clbPhotos.Items.Cast(Of String))
            Assert.Equal({0, 1}, main.clbPhotos.CheckedIndices.Cast(Of Integer))
            Answer(main, AddressOf main.btnSelectPhotos.PerformClick, cancel:=True)
            Assert.Equal(2, main.clbPhotos.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub SelectingARowPreviewsItsPhoto()
        Dim dir = NewFolder()
        Using main As New photopage.frmMain()
            main.Show()
            AddPhotos(main, MakePhoto(dir, "beach", 4, 3), MakePhoto(dir, "hills", 2, 5))
            main.clbPhotos.SelectedIndex = 1
            Assert.Equal(New Size(2, 5), main.picPreview.BackgroundImage.Size)
        End Using
    End Sub

    <Fact>
    Public Sub ChosenColourPaintsTheBoxAndThePage()
        Dim page = IO.Path.Combine(NewFolder(), "colour.htm")
        Using main As New photopage.frmMain()
            main.Show()
            main.dlgColor.Color = Color.FromArgb(255, 128, 0)
            ' A PictureBox has no PerformClick: raise its Click as a mouse click would.
            Dim click = GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Answer(main, Sub() click.Invoke(main.picColor, {EventArgs.Empty}))
            Assert.Equal(Color.FromArgb(255, 128, 0).ToArgb(), main.picColor.BackColor.ToArgb())
            CreatePage(main, page)
            Assert.Contains("background: rgb(255, 128, 0);", IO.File.ReadAllText(page))
        End Using
    End Sub

    <Fact>
    Public Sub CreateWritesThePageAndCopiesTheCheckedPhotos()
        Dim dir = NewFolder()
        Dim page = IO.Path.Combine(dir, "album.htm")
        Dim copy = Function(n As Integer) IO.File.ReadAllBytes(IO.Path.Combine(dir, "album_files", "photo" & n & ".jpg"))
        Dim beach = MakePhoto(dir, "beach", 4, 3), hills = MakePhoto(dir, "hills", 2, 5), town = MakePhoto(dir, "town", 3, 3)
        Using main As New photopage.frmMain()
            main.Show()
            main.txtTitle.Text = "Summer"
            AddPhotos(main, beach, hills, town)
            main.clbPhotos.SetItemChecked(1, False)
            Dim atMaximum As New List(Of Boolean)
            Dim shown = CreatePage(main, page, Sub() atMaximum.Add(main.prgProgress.Value = main.prgProgress.Maximum))
            Assert.Equal("Finished creating the webpage.", shown.Last())
            Assert.True(atMaximum.Last())
            Dim html = IO.File.ReadAllText(page)
            Assert.StartsWith(photopage.My.Settings.htmlstart & "<head><title>Summer</title><style", html)
            Assert.Contains("<body><h1>Summer</h1><a title='Click to see a larger picture' href='album_files/photo1.jpg'><img alt='Image not found.' src='album_files/photo1.jpg' /></a><a", html)
            Assert.Contains("src='album_files/photo2.jpg' /></a></body></html>", html)
            Assert.DoesNotContain("photo3", html)
            Assert.Equal(IO.File.ReadAllBytes(beach), copy(1))
            Assert.Equal(IO.File.ReadAllBytes(town), copy(2))
            Assert.Empty(main.clbPhotos.Items)

            ' Same-named photos from two folders, written again over the page and copies above.
            Dim sunsetA = MakePhoto(NewFolder("a"), "sunset", 4, 3), sunsetB = MakePhoto(NewFolder("b"), "sunset", 2, 5)
            AddPhotos(main, sunsetA)
            AddPhotos(main, sunsetB)
            shown = CreatePage(main, page)
            Assert.Equal("Finished creating the webpage.", shown.Last())
            Assert.EndsWith("src='album_files/photo2.jpg' /></a></body></html>", IO.File.ReadAllText(page))
            Assert.Equal(IO.File.ReadAllBytes(sunsetA), copy(1))
            Assert.Equal(IO.File.ReadAllBytes(sunsetB), copy(2))
        End Using
    End Sub

    <Fact>
    Public Sub CreateWithAMissingPhotoShowsTheErrorAndKeepsTheList()
        Dim dir = NewFolder()
        Using main As New photopage.frmMain()
            main.Show()
            Dim photo = MakePhoto(dir, "beach", 4, 3)
            AddPhotos(main, photo)
            IO.File.Delete(photo)
            Dim shown = CreatePage(main, IO.Path.Combine(dir, "album.htm"))
            Assert.Equal("Something went wrong creating the webpage.", shown.Last())
            Assert.Equal({"beach"}, main.clbPhotos.Items.Cast(Of String))
        End Using
    End Sub
End Class
