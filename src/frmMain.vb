Imports System.IO
Public Class frmMain
    ''' <summary>
    ''' Holds full paths parallel to clbPhotos: item i here is the file behind item i there, so both
    ''' lists are added to and cleared together.
    ''' </summary>
    Dim lstfilenames As New ListBox
    Dim BackGroundColor As String

#Region "Window actions"
    Private Sub frmMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' A minimized window leaves the stored setting unchanged.
        Select Case Me.WindowState
            Case FormWindowState.Maximized
                My.Settings.maximized = True
            Case FormWindowState.Normal
                My.Settings.maximized = False
        End Select
    End Sub

    ''' <summary>
    ''' Replaces the designer's Maximized default with the stored state.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Select Case My.Settings.maximized
            Case False
                Me.WindowState = FormWindowState.Normal
            Case True
                Me.WindowState = FormWindowState.Maximized
        End Select
    End Sub
#End Region

#Region "Button actions"
    Private Sub btnSelectPhotos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectPhotos.Click, mnuFileSelect.Click
        'Opens a dialog and adds the selected pictures to the checked listbox and a hidden listbox
        With dlgOpen
            .Filter = "Photos (*.jpg)|*.jpg|All files (*.*)|*.*"
            .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyPictures
            .Multiselect = True
            If .ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

            Dim selectedFile As FileInfo

            For Each selected As String In .FileNames
                selectedFile = New FileInfo(selected)

                clbPhotos.Items.Add(selectedFile.Name.Replace(selectedFile.Extension, ""), True)
                lstfilenames.Items.Add(selectedFile.FullName)
            Next

        End With

    End Sub

    ''' <summary>
    ''' SelectedIndex is -1 when nothing is selected, e.g. after the lists are cleared.
    ''' </summary>
    Private Sub clbPhotos_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clbPhotos.SelectedIndexChanged
        'Preview the image
        If clbPhotos.SelectedIndex <> -1 Then
            ' The previous photo is released once the new one shows.
            Dim previous As Image = picPreview.BackgroundImage
            picPreview.BackgroundImage = Image.FromFile(lstfilenames.Items(clbPhotos.SelectedIndex))
            If previous IsNot Nothing Then previous.Dispose()
        End If
    End Sub

    Private Sub btnCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreate.Click, mnuFileCreate.Click
        'Creates the webpage and stores a file at the user's location
        With dlgSave
            Try
                .Filter = "Webpage (*.htm)|*.htm|All files (*.*)|*.*"

                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    Using pagewriter As New System.IO.StreamWriter(.FileName)
                        pagewriter.Write(CreateHtml(.FileName))
                    End Using
                    prgProgress.PerformStep()
                Else : Exit Sub
                End If
            Catch ex As Exception
                MessageBox.Show("Something went wrong creating the webpage.")
                Exit Sub
            End Try
            MessageBox.Show("Finished creating the webpage.")
            prgProgress.Value = 0
            ' Both lists are cleared together to keep their indices matched.
            clbPhotos.Items.Clear()
            lstfilenames.Items.Clear()
        End With
    End Sub

    Private Function CreateHtml(ByVal location As String)
        'Creates the html stuff, and returns it
        Dim html As String = ""
        Dim newpicture As FileInfo
        Dim selectedfile As String
        Dim pagefile As New FileInfo(location)
        Dim dirname As String = ""
        Dim submapname As String = ""
        Dim picturecount As Integer = 1 'Because file names look like photo1.jpg, photo2.jpg etc.
        Dim htmlmiddle As String = ""
        Dim picturepath As String
        prgProgress.Visible = True
        prgProgress.Minimum = 0
        prgProgress.Step = 1
        ' One step comes after the head, one per checked photo and one after the file is written;
        ' e.g. 5 checked photos give a Maximum of 7.
        prgProgress.Maximum = clbPhotos.CheckedItems.Count + 2

        'Gets the directory to write to, and sets up the picture folder and name
        dirname = pagefile.DirectoryName + "\" + pagefile.Name.Replace(pagefile.Extension, "") + "_files"
        ' Relative folder name used in the links, e.g. "gallery.htm" gives "gallery_files", so the
        ' page and this folder must stay side by side.
        submapname = pagefile.Name.Replace(pagefile.Extension, "") + "_files"
        'Create the pictures folder
        My.Computer.FileSystem.CreateDirectory(dirname)
        htmlmiddle += "<style type='text/css'>"
        htmlmiddle = htmlmiddle + "body{text-align: center; font-family: arial, tahoma, sans-serif; background: rgb(" + BackGroundColor + ");}"
        htmlmiddle = htmlmiddle & "img{float: left; margin: 10px; width: 200px; height: auto;}"
        htmlmiddle = htmlmiddle & "a img{border:none;}"
        htmlmiddle = htmlmiddle & "</style>"

        'Creates the start of the HTML page, by getting the DOCTYPE and HEAD information from the settings file
        html = html + My.Settings.htmlstart

        'Creates the textstuff and create the pictures
        html = html + "<head><title>" + txtTitle.Text + "</title>" + htmlmiddle + "</head>"
        html = html + "<body><h1>" + txtTitle.Text + "</h1>"

        prgProgress.PerformStep()

        For Each checkedindex As Integer In clbPhotos.CheckedIndices
            ' The checked row's index finds its full path in the hidden list.
            selectedfile = lstfilenames.Items(checkedindex)
            ' Numbering counts checked photos only, so copies are named photo1.jpg, photo2.jpg and
            ' so on in list order.
            picturepath = dirname + "\photo" + picturecount.ToString + ".jpg"
            newpicture = New FileInfo(picturepath)
            My.Computer.FileSystem.CopyFile(selectedfile, picturepath, True)

            html = html + "<a title='Click to see a larger picture' href='" + submapname + "/" + newpicture.Name + "'><img alt='Image not found.' src='" + submapname + "/" + newpicture.Name + "' /></a>"
            picturecount += 1
            prgProgress.PerformStep()
        Next
        html = html + "</body></html>"
        Return html
    End Function

    Private Sub mnuHelpInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpInfo.Click
        'Shows the about form
        dlgAbout.ShowDialog()
    End Sub

    Private Sub picColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picColor.Click
        'Shows the colour dialog and changes the picturebox background and BackGroundColor var
        With dlgColor
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Stored as "R, G, B" in decimal, e.g. "255, 128, 0", to fill rgb() in the page
                ' style.
                Me.BackGroundColor = .Color.R & ", " & .Color.G & ", " & .Color.B
                picColor.BackColor = .Color
            End If
        End With
    End Sub

#End Region

End Class
