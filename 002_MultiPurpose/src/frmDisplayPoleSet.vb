Imports System.Data.OleDb
''' <summary>
''' Sets up this machine's customer display pole (serial port and what it shows). The row goes to
''' DisplayPoleSettings in the system database, next to ReceiptPrinterSettings; the sales windows
''' read it through POSSales.LoadDisplayPole.
''' </summary>
Public Class frmDisplayPoleSet

    Private Sub frmDisplayPoleSet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)
            Dim Enable, Port, Baud, Parity, Bits, StopBit, ShowErr, CharRes, NoOfChars, Numeric, Prefix, Lines As Object
            ' Every value starts as an empty string, so when no settings row has been saved the
            ' checks below see "" and fall back to 9600 baud, None parity, 8 data bits, One stop
            ' bit, 1 line and unchecked boxes.
            Enable = "" : Port = "" : Baud = "" : Parity = "" : Bits = "" : StopBit = "" : ShowErr = "" : CharRes = "" : NoOfChars = "" : Numeric = "" : Prefix = "" : Lines = ""
            POSSales.LoadDisplayPole(Enable, Port, Baud, Parity, Bits, StopBit, ShowErr, CharRes, NoOfChars, Numeric, Prefix, Lines)
            ' Flags are stored as the text "Yes" or "No", and any value other than "Yes" leaves
            ' the box unchecked.
            chkEnable.Checked = (Enable = "Yes")
            If Port <> "" Then txtPortName.Text = Port
            cmbBaudRate.SelectedItem = IIf(Baud = "", "9600", Baud)
            cmbParity.SelectedItem = IIf(Parity = "", "None", Parity)
            cmbDataBits.SelectedItem = IIf(Bits = "", "8", Bits)
            cmbStopBits.SelectedItem = IIf(StopBit = "", "One", StopBit)
            cmbNoOfLines.SelectedItem = IIf(Lines = "", "1", Lines)
            chkShowError.Checked = (ShowErr = "Yes")
            chkCharRestriction.Checked = (CharRes = "Yes")
            If NoOfChars <> "" Then txtNoOfChars.Text = NoOfChars
            chkNumericOnly.Checked = (Numeric = "Yes")
            txtAmountPrefix.Text = Prefix
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Turns a check box into the same "Yes"/"No" text that Load compares against, so a saved row
    ''' reads back into the same boxes.
    ''' </summary>
    Private Function YesNo(ByVal Box As CheckBox) As String
        Return IIf(Box.Checked, "Yes", "No")
    End Function

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' The port name is required only while the pole is enabled, so a disabled pole can be
            ' saved with no port.
            If chkEnable.Checked And txtPortName.Text = "" Then MsgBox("Port Name cannot be blank", MsgBoxStyle.Information, Me.Text) : Exit Sub
            ' This check applies even with character restriction off, so the box must hold a
            ' number (such as "20") before any save; IsNumeric("") is False.
            If Not IsNumeric(txtNoOfChars.Text) Then MsgBox("Number of characters must be numeric", MsgBoxStyle.Information, Me.Text) : Exit Sub
            Dim SystemConn As New OleDbConnection(frmParent.SystemQueryString)
            SystemConn.Open()
            Try
                ' The table keeps a single row: any earlier row is deleted before the insert.
                Call New OleDbCommand("delete from DisplayPoleSettings", SystemConn).ExecuteNonQuery()
                Dim Comm As New OleDbCommand("insert into DisplayPoleSettings(EnablePole,PortName,BaudRate,Parity,DataBits,StopBits,ShowError,CharRestriction,NoOfChars,NumericOnly,AmountPrefix,NoOfLines) values (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", SystemConn)
                ' OleDb binds "?" placeholders by position, so the values must stay in the order
                ' of the column list. Appending "" turns an unselected combo (Nothing) into an
                ' empty string.
                For Each v As Object In New Object() {YesNo(chkEnable), txtPortName.Text, cmbBaudRate.SelectedItem & "", cmbParity.SelectedItem & "", cmbDataBits.SelectedItem & "", cmbStopBits.SelectedItem & "", YesNo(chkShowError), YesNo(chkCharRestriction), txtNoOfChars.Text, YesNo(chkNumericOnly), txtAmountPrefix.Text, cmbNoOfLines.SelectedItem & ""}
                    Comm.Parameters.AddWithValue("?", v)
                Next
                Comm.ExecuteNonQuery()
            Finally
                ' The Finally block closes the connection even when the delete or insert throws.
                ' The outer Catch then shows the error, and the success message is skipped.
                SystemConn.Close()
            End Try
            MsgBox("Display pole settings saved", MsgBoxStyle.Information, Me.Text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Sends 0.00 to the pole with the settings on screen, errors shown.
    ''' </summary>
    Private Sub btnTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTest.Click
        ' The test uses the values on screen rather than the saved row, so a port can be tried
        ' before it is saved.
        AutoVoucherNo.ShowDisplayPoleText("0.00", "Yes", txtPortName.Text, cmbBaudRate.SelectedItem & "", YesNo(chkCharRestriction), txtNoOfChars.Text, cmbParity.SelectedItem & "", cmbDataBits.SelectedItem & "", cmbStopBits.SelectedItem & "", "Yes", YesNo(chkNumericOnly), txtAmountPrefix.Text, cmbNoOfLines.SelectedItem & "", "0.00")
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
