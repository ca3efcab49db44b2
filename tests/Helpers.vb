Imports System.Reflection

' The forms share My.Settings and one display: the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Photos made by the tests, and dialogs answered by a timer as a user would answer them.
''' </summary>
Module Helpers
    Function NewFolder(ParamArray names() As String) As String
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "photopage-tests", Guid.NewGuid().ToString("N"), String.Join("/", names))
        IO.Directory.CreateDirectory(dir)
        Return dir
    End Function

    Function MakePhoto(dir As String, name As String, width As Integer, height As Integer) As String
        Dim path = IO.Path.Combine(dir, name & ".jpg")
        Using photo As New Bitmap(width, height)
            photo.Save(path, Imaging.ImageFormat.Jpeg)
        End Using
        Return path
    End Function

    ''' <summary>
    ''' Runs action while each dialog that opens over main is handed to seen and then confirmed
    ''' (or cancelled); returns each dialog's message, or its title where it has none.
    ''' </summary>
    Function Answer(main As Form, action As Action, Optional cancel As Boolean = False,
                    Optional seen As Action(Of Form) = Nothing) As List(Of String)
        Dim shown As New List(Of String)
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick,
            Sub()
                Dim top = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(o) o IsNot main AndAlso o.Visible)
                If top Is Nothing Then Exit Sub
                Dim message = top.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                shown.Add(If(message Is Nothing, top.Text, message.GetValue(top)))
                If seen IsNot Nothing Then seen(top)
                ' Mono's colour dialog has no AcceptButton, only a button "OK".
                Dim button = If(If(cancel, top.CancelButton, top.AcceptButton), top.Controls.OfType(Of Button).First(Function(b) b.Text = "OK"))
                ' Clicked after this tick, so that the timer answers a dialog that the click opens.
                timer.Stop()
                main.BeginInvoke(Sub()
                                     timer.Start()
                                     button.PerformClick()
                                 End Sub)
            End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Return shown
    End Function

    Sub AddPhotos(main As photopage.frmMain, ParamArray paths() As String)
        main.dlgOpen.FileName = String.Join(" ", paths.Select(Function(p) """" & p & """"))
        Answer(main, AddressOf main.btnSelectPhotos.PerformClick)
    End Sub

    Function CreatePage(main As photopage.frmMain, page As String, Optional seen As Action(Of Form) = Nothing) As List(Of String)
        main.dlgSave.FileName = page
        Return Answer(main, AddressOf main.btnCreate.PerformClick, seen:=seen)
    End Function
End Module
