''' <summary>
''' Tests Form1 end to end through its buttons, check box and picture box. OpenForm1 stands in for
''' the user at each modal dialog, and ClickPicture sends clicks through the picture box's own
''' event. Replies are used in the order the dialogs appear, so each test's list must match the
''' dialogs its clicks open. Expected lines are built with Area and compared with the rich text
''' box's Lines, whose trailing empty string shows the text ends with a line break.
''' StartOpensForm1AsTheMainForm instead runs the application object and closes whatever forms it
''' finds.
''' </summary>
Public Class Form1Tests

    ' Shows a new Form1 and answers the modal dialogs it opens, in turn: each reply is typed into the
    ' dialog's text field (the file name's box in the open-file dialog) and confirmed with OK or Open;
    ' a dialog beyond the replies is cancelled.
    Private Shared Function OpenForm1(ParamArray replies As String()) As Form1
        Dim form As New Form1()
        Dim pending As New Queue(Of String)(replies)
        ' A Windows Forms timer ticks on the UI thread even while a modal dialog runs its own
        ' message loop, so this handler can reach a dialog while the form's ShowDialog call is
        ' still blocked.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                ' The DialogResult check skips a dialog that has been answered but not yet closed,
                ' so a reply is not used twice. ToArray copies the list because clicking closes
                ' forms and changes OpenForms.
                For Each dialog In Application.OpenForms.OfType(Of Form)().Where(Function(f) f.Modal AndAlso f.Visible AndAlso f.DialogResult = DialogResult.None).ToArray()
                    Dim controls = dialog.Controls.Cast(Of Control)()
                    If pending.Count = 0 Then
                        CType(controls.First(Function(c) c.Text = "Cancel"), Button).PerformClick()
                    Else
                        ' AndAlso binds tighter than OrElse, so any TextBox qualifies, but a
                        ' ComboBox qualifies only when it is editable.
                        controls.First(Function(c) TypeOf c Is TextBox OrElse TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown).
                            Text = pending.Dequeue()
                        CType(controls.First(Function(c) c.Text = "OK" OrElse c.Text = "Open"), Button).PerformClick()
                    End If
                Next
            End Sub
        ' Tying the timer to the form's disposal means each test's Using block also stops the
        ' dialog answering.
        AddHandler form.Disposed, Sub() timer.Dispose()
        timer.Start()
        form.Show()
        Return form
    End Function

    ' Raises the picture box's own MouseClick event, so that the form's Handles wiring runs.
    Private Shared Sub ClickPicture(form As Form1, x As Integer, y As Integer)
        ' OnMouseClick is protected, so reflection is needed to call it; the x and y given here
        ' arrive in the handler as the event's X and Y.
        GetType(Control).GetMethod("OnMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(form.PictureBox1, {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
    End Sub

    ''' <summary>
    ''' Builds one expected output line; for example, Area("10,20,50,60", "a.html") gives a leading
    ''' space and then &lt;area shape="rect" coords="10,20,50,60" href="a.html"&gt;.
    ''' </summary>
    Private Shared Function Area(coords As String, link As String, Optional title As String = Nothing) As String
        Return " <area shape=""rect"" coords=""" & coords & """ href=""" & link & """" & If(title Is Nothing, "", " title=""" & title & """") & ">"
    End Function

    <Fact>
    Public Sub StartOpensForm1AsTheMainForm()
        Dim app As New My.MyApplication()
        Dim shown As Form() = Nothing
        ' Run blocks until its forms close, so the timer records the open forms after 200 ms and
        ' then closes them, which lets Run return.
        Using timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick,
                Sub()
                    timer.Stop()
                    shown = Application.OpenForms.OfType(Of Form)().ToArray()
                    Array.ForEach(shown, Sub(f) f.Close())
                End Sub
            timer.Start()
            app.Run(New String() {})
        End Using
        Assert.IsType(Of Form1)(Assert.Single(shown))
    End Sub

    <Fact>
    Public Sub LoadPicShowsTheChosenImage()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "PicCoordLogger.Tests.png")
        Using picture As New Bitmap(30, 20)
            picture.Save(file, Imaging.ImageFormat.Png)
        End Using
        Using form = OpenForm1(file)
            form.Button1.PerformClick()
            Assert.Equal(New Size(30, 20), form.PictureBox1.Image.Size)
        End Using
    End Sub

    <Fact>
    Public Sub TwoClicksAndALinkAppendAnAreaAndAnEmptyLinkDropsIt()
        ' Clicks pair up into areas: pair one gets a.html, pair two gets the empty link and writes
        ' nothing, and pair three gets b.html.
        Using form = OpenForm1("a.html", "", "b.html")
            ClickPicture(form, 10, 20)
            ClickPicture(form, 50, 60)
            ClickPicture(form, 1, 2)
            ClickPicture(form, 3, 4)
            ClickPicture(form, 5, 6)
            ClickPicture(form, 7, 8)
            Assert.Equal({Area("10,20,50,60", "a.html"), Area("5,6,7,8", "b.html"), ""}, form.RichTextBox1.Lines)
        End Using
    End Sub

    <Fact>
    Public Sub WithTitleAddsTheTitleUnlessItIsEmpty()
        ' With the box checked, each area asks for a link and then a title; the second area's
        ' empty title leaves out the title attribute.
        Using form = OpenForm1("a.html", "Tip", "b.html", "")
            form.CheckBox1.Checked = True
            ClickPicture(form, 10, 20)
            ClickPicture(form, 50, 60)
            ClickPicture(form, 5, 6)
            ClickPicture(form, 7, 8)
            Assert.Equal({Area("10,20,50,60", "a.html", "Tip"), Area("5,6,7,8", "b.html"), ""}, form.RichTextBox1.Lines)
        End Using
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheTextAndDropsAHalfMadeArea()
        ' After Clear, the click at 1,2 is forgotten, so 5,6 starts a new pair, and that pair
        ' takes the next reply, b.html.
        Using form = OpenForm1("a.html", "b.html")
            ClickPicture(form, 10, 20)
            ClickPicture(form, 50, 60)
            ClickPicture(form, 1, 2)
            form.Button2.PerformClick()
            Assert.Equal("", form.RichTextBox1.Text)
            ClickPicture(form, 5, 6)
            ClickPicture(form, 7, 8)
            Assert.Equal({Area("5,6,7,8", "b.html"), ""}, form.RichTextBox1.Lines)
        End Using
    End Sub

    <Fact>
    Public Sub CopyAllPutsTheWholeTextOnTheClipboardButLeavesItAloneWhenEmpty()
        Using form = OpenForm1("a.html")
            ' Putting known text on the clipboard first shows that copying with no text leaves the
            ' clipboard unchanged.
            Clipboard.SetText("before")
            form.Button3.PerformClick()
            Assert.Equal("before", Clipboard.GetText())
            ClickPicture(form, 10, 20)
            ClickPicture(form, 50, 60)
            form.Button3.PerformClick()
            Assert.Equal(form.RichTextBox1.Text, Clipboard.GetText())
        End Using
    End Sub
End Class
