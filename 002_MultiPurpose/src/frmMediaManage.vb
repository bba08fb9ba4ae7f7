''' <summary>
''' Lets the user pick a folder, gathers the files whose extensions match the chosen media kind, and
''' shows them 40 per page as a grid of picture boxes with a text box under each. The folder link
''' fills ArrFileName, works out NoOfPages and draws page 1; the Next and Prev links change
''' PageCount and redraw through CreateControls, which clears the old grid first. AddMod must be set
''' before the form loads and MediaSource before a folder is picked, since both are only read then.
''' Images are loaded only when the source is the file system and the kind is Picture.
''' </summary>
Public Class frmMediaManage

    ''' <summary>
    ''' Items per page; the page count, index ranges and navigation all derive from this value.
    ''' </summary>
    Public NoinList As Integer = 40
    Public PageCount As Integer
    Dim i As Integer
    Public NoOfPages
    Public ImageSource
    Public AddMod
    Public MediaSource
    ''' <summary>
    ''' Distinct full paths in search order; entry i is shown by the controls named with suffix i.
    ''' </summary>
    Public ArrFileName As ArrayList = New ArrayList
    Public ArrExtension As ArrayList = New ArrayList
    Private Sub frmMediaManage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            FormDesign.formProperties(Me)

            Me.DoubleBuffered = True
            Me.dtpDate.Format = DateTimePickerFormat.Custom
            Me.dtpDate.CustomFormat = frmParent.Dateformat
            dtpDate.Value = frmParent.lblSysDate.Text
            ' Any AddMod value other than "ADD", including an unset one, labels the button Update.
            If AddMod = "ADD" Then
                btnAdd.Text = "Add"
            Else
                btnAdd.Text = "Update"
            End If

        Catch Ex As Exception

            MsgBox(Ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try

    End Sub

    Private Sub lblSelect_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblSelect.LinkClicked

        Dim selectedPath = ""
        Dim dialog As New FolderBrowserDialog()
        With dialog
            .RootFolder = System.Environment.SpecialFolder.Desktop
            .Description = "Select directory from which files will be loaded"
            If .ShowDialog() = DialogResult.OK Then
                selectedPath = .SelectedPath
            Else
                Exit Sub
            End If
        End With
        ' Refills ArrExtension from MediaSource before the search, so the patterns always match
        ' the current media kind.
        GetExtension()
        ImageSource = "File System"
        Dim dir As New System.IO.DirectoryInfo(selectedPath)

        Dim filesList As New List(Of System.IO.FileInfo)


        For i = 0 To ArrExtension.Count - 1
            ' Results for each pattern are appended in the order the patterns were added.
            filesList.AddRange(dir.GetFiles(ArrExtension.Item(i)))
        Next

        ArrFileName.Clear()
        For Each fl As System.IO.FileInfo In filesList
            ' Overlapping patterns can return one file twice (a "*.doc" search also matches
            ' ".docx" names), so Contains keeps a single entry per path.
            If Not ArrFileName.Contains(fl.FullName) Then ArrFileName.Add(fl.FullName)
        Next

        ' Ceiling division: 95 files give 95 \ 40 = 2 with remainder 15, so 3 pages; 0 files give
        ' 0 pages.
        NoOfPages = ArrFileName.Count \ NoinList
        Dim Remain
        Remain = ArrFileName.Count Mod NoinList

        If Not Remain = 0 Then NoOfPages = NoOfPages + 1

        PageCount = 1
        CreateControls()
        ShowNavControls("Vis")

        lblPrev.Enabled = False
        lblNext.Enabled = False
        If NoOfPages > 1 Then lblNext.Enabled = True

        lblNavInfo.Text = "Page    1    of    " & CInt(NoOfPages)
    End Sub

    ''' <summary>
    ''' A MediaSource matching none of the four kinds leaves the list empty, so the folder search
    ''' finds nothing.
    ''' </summary>
    Private Sub GetExtension()
        ArrExtension.Clear()
        If MediaSource = "Picture" Then
            ArrExtension.Add("*.jpg")
            ArrExtension.Add("*.bmp")
            ArrExtension.Add("*.png")
            ArrExtension.Add("*.gif")
        End If

        If MediaSource = "Video" Then
            ArrExtension.Add("*.3gp")
            ArrExtension.Add("*.mpeg")
        End If
        If MediaSource = "Audio" Then
            ArrExtension.Add("*.wav")
            ArrExtension.Add("*.mp3")
        End If
        If MediaSource = "Document" Then
            ArrExtension.Add("*.doc")
            ArrExtension.Add("*.docx")
            ArrExtension.Add("*.pdf")
        End If
    End Sub
    Private Sub CreateControls()
        RemoveControls()

        Dim lblTop = 25
        Dim PicTop = 25

        Dim ControlHeight = 109
        Dim ControlWidth = 117
        Dim NoOfControls As Integer
        Dim StopNo As Integer

        Dim UsrControlWidth = UserControl1.Width


        ' Page p covers indexes 40(p-1) through 40p-1; page 3 covers 80 to 119.
        If PageCount = 1 Then

            NoOfControls = 0
            StopNo = NoinList - 1
        Else
            NoOfControls = NoinList * (PageCount - 1)
            StopNo = (NoinList * (PageCount - 1)) + (NoinList - 1)
        End If

        If ImageSource = "File System" Then
            ProgressBar1.Maximum = Math.Max(ArrFileName.Count - 1, 0)

            ' On the last page the end index is cut to the final file: with 95 files page 3 runs
            ' 80 to 94, giving 15 controls; with no files the range is 0 to -1 and nothing is
            ' drawn.
            If NoOfPages <= PageCount Then
                StopNo = ArrFileName.Count - 1
            End If
        Else

        End If

        ProgressBar1.Visible = True


        ' Each cell is 137 pixels wide and 129 high; for a 700-pixel panel, boxes sit at x = 25,
        ' 162, 299, 436 and 573, then the next would reach 827, so the row wraps back to 25.
        For i = NoOfControls To StopNo

            Dim PicctureBoxLocal As New PictureBox
            Dim TextCtrl As New TextBox

            PicctureBoxLocal.Location = New System.Drawing.Point(lblTop, PicTop)
            TextCtrl.Location = New System.Drawing.Point(lblTop, PicTop + ControlHeight + 2)

            lblTop = lblTop + ControlWidth + 20

            If lblTop + ControlWidth >= UsrControlWidth Then

                lblTop = 25
                PicTop = PicTop + ControlHeight + 20
            End If

            PicctureBoxLocal.Name = "PictureBox" & i
            TextCtrl.Name = "Textbox" & i

            PicctureBoxLocal.Size = New System.Drawing.Size(ControlWidth, ControlHeight)
            TextCtrl.Size = New System.Drawing.Size(ControlWidth, 20)
            PicctureBoxLocal.TabIndex = 0

            PicctureBoxLocal.TabStop = False
            PicctureBoxLocal.BorderStyle = BorderStyle.Fixed3D
            TextCtrl.BorderStyle = BorderStyle.FixedSingle

            UserControl1.Controls.Add(PicctureBoxLocal)
            UserControl1.Controls.Add(TextCtrl)

            If ImageSource = "File System" And MediaSource = "Picture" Then
                ' Other media kinds get an empty box, so only pictures show a preview.
                PicctureBoxLocal.Image = Image.FromFile(ArrFileName.Item(i))
            Else

            End If
            PicctureBoxLocal.SizeMode = PictureBoxSizeMode.StretchImage
            ProgressBar1.Value = i
        Next
        ProgressBar1.Visible = False
    End Sub

    Private Sub RemoveControls()
        Dim RmvCtrl As Control
        Dim CtrlCount = 0
        ' Removing controls while enumerating the same collection can leave some behind, so passes
        ' repeat until the panel is empty.
        Do
            CtrlCount = CtrlCount + 1
            For Each RmvCtrl In UserControl1.Controls
                UserControl1.Controls.Remove(RmvCtrl)
                ' Images from Image.FromFile keep their file open, so each is disposed with its
                ' box to release the file.
                If TypeOf RmvCtrl Is PictureBox AndAlso CType(RmvCtrl, PictureBox).Image IsNot Nothing Then CType(RmvCtrl, PictureBox).Image.Dispose()
                RmvCtrl.Dispose()
            Next
        Loop While UserControl1.Controls.Count > 0
    End Sub

    Private Sub ShowNavControls(ByVal Operation)
        If Operation = "Vis" Then
            lblPrev.Visible = True
            lblNext.Visible = True
            lblNavInfo.Visible = True
        End If
        If Operation = "InVis" Then
            lblPrev.Visible = False
            lblNext.Visible = False
            lblNavInfo.Visible = False
        End If
    End Sub

    Private Sub lblNext_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblNext.LinkClicked
        PageCount = PageCount + 1

        CreateControls()

        lblPrev.Enabled = True
        lblNext.Enabled = False
        ' Next stays enabled only while pages remain beyond the new current page.
        If NoOfPages > PageCount Then lblNext.Enabled = True

        lblNavInfo.Text = "Page    " & PageCount & "    of    " & CInt(NoOfPages)
    End Sub

    Private Sub lblPrev_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblPrev.LinkClicked
        PageCount = PageCount - 1
        CreateControls()

        lblPrev.Enabled = False
        lblNext.Enabled = True
        ' Prev stays enabled unless the first page has been reached; Next is always re-enabled
        ' since a later page now exists.
        If Not PageCount = 1 Then lblPrev.Enabled = True

        lblNavInfo.Text = "Page    " & PageCount & "    of    " & CInt(NoOfPages)

    End Sub

End Class
