' Handles three form events: committing "New" in the subclass combo runs
' AutoAddCodes.StudentSubClass and shows any resulting message, resizing rescales controls from
' the stored size CW and CH, and the load link reopens frmLoadExcel as a dialog.
Option Explicit On

Imports System.Drawing.Drawing2D
Partial Public Class frmStudentMgt
    Inherits System.Windows.Forms.Form

    Private Sub cmbSubClass_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSubClass.SelectionChangeCommitted
        Dim Msg As Object
        If cmbSubClass.SelectedValue = "New" Then
            ' Msg starts empty, so only text present after the call is shown.
            Msg = ""
            AutoAddCodes.StudentSubClass(cmbSubClass, Msg)
            If Msg <> "" Then
                MsgBox(Msg, MsgBoxStyle.Information, Text)
            Else
            End If
        Else
        End If
    End Sub

    Private Sub frmStudentMgt_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Dim rx, ry As Double
        rx = (Me.Width - CW) / CW
        ry = (Me.Height - CH) / CH

        Call FormDesign.ResizeControl(Me, CW, CH)
        ' Stored after ResizeControl, so it gets the previous size and the next resize measures
        ' from this one.
        CW = Me.Width
        CH = Me.Height
    End Sub

    Private Sub LinkLoad_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLoad.LinkClicked
        frmLoadExcel.Close()
        ' Set before ShowDialog so the dialog sees it when it opens.
        frmLoadExcel.ProgramSource = "Students Reg"
        frmLoadExcel.ShowDialog()
    End Sub


End Class
