''' <summary>
''' Builds HTML image-map rectangle tags from pairs of clicks on a loaded picture. The first click
''' of a pair stores the opening of an area tag with the top-left coordinates in str. The second
''' click asks for a link and, if CheckBox1 is ticked, a title, then completes the tag and appends
''' it to RichTextBox1. Check records which click of the pair comes next, and clearing the text
''' resets it.
''' </summary>
Public Class Form1
    Dim Check As Boolean = False
    Dim str As String

    'Load Image
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim ofd As New OpenFileDialog

        If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim oldImage As Image = PictureBox1.Image
            PictureBox1.Image = Image.FromFile(ofd.FileName)
            ' The old image is disposed only after PictureBox1 holds the new one, so it never
            ' shows a disposed image.
            If oldImage IsNot Nothing Then oldImage.Dispose()
        End If
    End Sub

    'ClickEvent-->to log coordinates
    Private Sub PictureBox1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseClick
        Dim link As String
        Dim title As String = ""

        If Check = True Then
            link = InputBox("Link")
            ' An empty link abandons the half-built tag, and the next click starts a fresh one.
            If link = "" Then
                Check = Not Check
                Exit Sub
            End If

            If CheckBox1.Checked = True Then
                title = InputBox("Title (optional)")
            End If

            If title = "" Then
                ' First click at 10,20 and second at 50,60 with link a.html gives ` <area
                ' shape="rect" coords="10,20,50,60" href="a.html">`.
                str = str + e.Location.X.ToString + "," + e.Location.Y.ToString + """ href=""" + link + """>"
            Else
                str = str + e.Location.X.ToString + "," + e.Location.Y.ToString + """ href=""" + link + """ title=""" + title + """>"
            End If

            RichTextBox1.AppendText(str + vbNewLine)
            RichTextBox1.SelectionStart = RichTextBox1.Text.Length
        Else
            str = " <area shape=""rect"" coords=""" + e.Location.X.ToString + "," + e.Location.Y.ToString + ","
        End If

        Check = Not Check
    End Sub

    'Clear RichTextBox
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        RichTextBox1.Clear()
        ' Resetting Check makes the next click start a new tag, even if one was half done.
        Check = False
    End Sub

    'Copy String to the ClipBoard
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        If RichTextBox1.Text <> "" Then
            Clipboard.SetText(RichTextBox1.Text)
        End If
    End Sub
End Class
