''' <summary>
''' Builds a fixed-asset depreciation schedule for the asset-number and year ranges the user enters,
''' then shows it in a report form. btnDisplay_Click first calls CheckData, which reports bad input
''' through its ByRef argument. It then loads depreciation records, assets and asset classes for the
''' current company in one LoadDataset call. Each depreciation record is merged into one
''' DepreciationSchedule row per asset and year, with its amount in the column for its month.
''' CalculateYearTotal then fills the empty months and totals each row, the result is kept in the
''' public ds2, and frmFADepScheduleRpt is reopened.
''' </summary>
Public Class frmFADepSchedule
    ''' <summary>
    ''' Replaced by a new ARPDataset on each Display run that gets past the checks and finds
    ''' records; it is public, so it can be reached from outside this form.
    ''' </summary>
    Public ds2 As DataSet
    Private Sub frmFADepSchedule_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True
            ' The defaults span a wide range: asset numbers are compared as text, so "0" to "zzzz"
            ' covers most codes, and years 0 to 9999 cover any four-digit year.
            txtStartAssetNumber.Text = "0"
            txtEndAssetNumber.Text = "zzzz"
            txtStartDepYear.Text = 0
            txtEndDepYear.Text = 9999
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

    Private Sub btnDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisplay.Click
        Try
            Dim Sqlstmt As Object
            Dim ErrInd As Object
            Dim dsx As DataSet
            Dim rowx, trowx As DataRow
            Dim i, srowx As Integer
            Dim rowsx() As DataRow
            Dim AssetDesc, AssetClass As Object
            Dim SaveMonthlyDep As Object

            ' ErrInd starts empty, and CheckData sets it to "Y" on the first failed check; only
            ' that value stops the run.
            ErrInd = ""
            CheckData(ErrInd)
            'Checking of Errors
            If ErrInd = "Y" Then Exit Sub

            'Retrieving the data to be printed
            Sqlstmt = " 03select * from FADepreciations where CompanyCode='" & frmParent.CoyCode & "' " _
                    & "and AssetNumber>='" & Replace(txtStartAssetNumber.Text, "'", "''") & "' and AssetNumber<='" & Replace(txtEndAssetNumber.Text, "'", "''") & "' " _
                    & "and DepYear>=" & CInt(txtStartDepYear.Text) & " and DepYear<=" & CInt(txtEndDepYear.Text) & " " _
                    & "order by AssetNumber,DepYear; " _
                    & "03select AssetNumber,AssetDesc,AssetClass from FixedAsset where CompanyCode='" & frmParent.CoyCode & "'; " _
                    & "03select AssetCode,Description from AssetClass where CompanyCode='" & frmParent.CoyCode & "'"

            dsx = Nothing
            ' The three statements come back in order as Tables(0) depreciation records sorted by
            ' asset and year, Tables(1) assets and Tables(2) asset classes, and the code below
            ' indexes them by that order.
            DBCONN.LoadDataset(Sqlstmt, dsx, "", "M")
            If dsx.Tables(0).Rows.Count = 0 Then
                MsgBox("There are no records found for the selected search parameters", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If

            rowsx = Nothing
            ds2 = New ARPDataset

            trowx = ds2.Tables("CompanyName").Rows.Add
            trowx("CoyName") = frmParent.CoyName

            ' The selection text goes on the CompanyName row, beside the company name, as in the other reports.
            trowx("OtherInfo") = "Depreciation  Schedule  for  Asset  Number  between  " & txtStartAssetNumber.Text _
                               & "  and  " & txtEndAssetNumber.Text & "  and  Depreciation  Year  between  " _
                               & txtStartDepYear.Text & "  and  " & txtEndDepYear.Text
            ProgressBar1.Visible = True
            ProgressBar1.Maximum = dsx.Tables(0).Rows.Count
            For i = 0 To dsx.Tables(0).Rows.Count - 1
                rowx = dsx.Tables(0).Rows(i)
                ' Looks for a schedule row already made for this asset and year; finding none
                ' means this record starts a new row.
                rowsx = ds2.Tables("DepreciationSchedule").Select("AssetNumber='" & rowx("AssetNumber") & "' " _
                      & "and DepYear=" & rowx("DepYear") & "")
                If rowsx.GetUpperBound(0) < 0 Then
                    ' If no asset row matches, the description falls back to the asset number and
                    ' the class stays empty.
                    AssetDesc = rowx("AssetNumber")
                    AssetClass = ""
                    rowsx = dsx.Tables(1).Select("AssetNumber='" & rowx("AssetNumber") & "'")
                    For srowx = 0 To rowsx.GetUpperBound(0)
                        AssetDesc = rowsx(srowx)("AssetDesc")
                        AssetClass = rowsx(srowx)("AssetClass")
                        Exit For
                    Next

                    'Finding the Description of the AssetClass
                    rowsx = dsx.Tables(2).Select("AssetCode='" & AssetClass & "'")
                    For srowx = 0 To rowsx.GetUpperBound(0)
                        AssetClass = rowsx(srowx)("Description")
                        Exit For
                    Next

                    trowx = ds2.Tables("DepreciationSchedule").Rows.Add
                    trowx("AssetNumber") = rowx("AssetNumber")
                    trowx("AssetDesc") = AssetDesc
                    trowx("AssetClass") = AssetClass
                    trowx("DepYear") = rowx("DepYear")
                    ' The month number picks the column, so DepMonth 3 fills MonthlyDep3; the
                    ' other months stay null until later records or CalculateYearTotal fill them.
                    trowx.Item("MonthlyDep" & rowx("DepMonth")) = rowx("MonthlyDep")
                Else
                    ' A further record for the same asset, year and month adds to the stored
                    ' amount: 100 already in MonthlyDep3 plus a new 50 leaves 150.
                    SaveMonthlyDep = rowx("MonthlyDep")
                    ' Scans for the row with this asset and year and stops at the first one found.
                    For srowx = 0 To ds2.Tables("DepreciationSchedule").Rows.Count - 1
                        trowx = ds2.Tables("DepreciationSchedule").Rows(srowx)
                        If trowx("AssetNumber") <> rowx("AssetNumber") Then
                            Continue For
                        End If
                        If trowx("DepYear") <> rowx("DepYear") Then
                            Continue For
                        End If
                        ' A month that is still null is set to 0 first, so the addition below has
                        ' a number to add to.
                        If IsDBNull(trowx.Item("MonthlyDep" & rowx("DepMonth"))) Then
                            trowx.Item("MonthlyDep" & rowx("DepMonth")) = 0
                        End If

                        SaveMonthlyDep = SaveMonthlyDep + trowx.Item("MonthlyDep" & rowx("DepMonth"))
                        trowx.Item("MonthlyDep" & rowx("DepMonth")) = SaveMonthlyDep
                        Exit For
                    Next
                End If
                ProgressBar1.Value = i
            Next

            ' Runs only after every record is placed, because each total needs its row complete.
            CalculateYearTotal()

            ProgressBar1.Visible = False

            ' Closing before showing makes the report form open again for this run.
            frmFADepScheduleRpt.Close()
            frmFADepScheduleRpt.Show()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sums the twelve month columns of each schedule row into YearTotal.
    ''' </summary>
    Private Sub CalculateYearTotal()
        Dim i As Integer
        Dim trowx As DataRow
        For i = 0 To ds2.Tables("DepreciationSchedule").Rows.Count - 1
            trowx = ds2.Tables("DepreciationSchedule").Rows(i)
            ' A month with no depreciation record shows 0, and counts as 0 in the total.
            For m As Integer = 1 To 12
                If IsDBNull(trowx("MonthlyDep" & m)) Then trowx("MonthlyDep" & m) = 0
            Next
            ' For example, 100 in month 1 and 50 in month 3 with the other months at 0 give a
            ' YearTotal of 150.
            trowx("YearTotal") = trowx("MonthlyDep1") + trowx("MonthlyDep2") + trowx("MonthlyDep3") + trowx("MonthlyDep4") + trowx("MonthlyDep5") + _
                                  trowx("MonthlyDep6") + trowx("MonthlyDep7") + trowx("MonthlyDep8") + trowx("MonthlyDep9") + trowx("MonthlyDep10") + _
                                  trowx("MonthlyDep11") + trowx("MonthlyDep12")
        Next

    End Sub

    ''' <summary>
    ''' The checks run in order and stop at the first failure, so only one message is shown. Asset
    ''' numbers are compared as text, so "9" counts as greater than "10".
    ''' </summary>
    Private Sub CheckData(ByRef ErrorInd As Object)

        If txtStartAssetNumber.Text > txtEndAssetNumber.Text Then
            MsgBox("Start Asset Number cannot be greater than End Asset Number", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If

        If Not IsNumeric(txtStartDepYear.Text) Then
            MsgBox("Start Depreciation Year must be numeric", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        If Not IsNumeric(txtEndDepYear.Text) Then
            MsgBox("End Depreciation Year must be numeric", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        ' This check is reached only after both years have passed IsNumeric.
        If CInt(txtStartDepYear.Text) > CInt(txtEndDepYear.Text) Then
            MsgBox("Start Depreciation Year cannot be greater than End Depreciation Year", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If
    End Sub

End Class
