' A topmost popup near the bottom-right of the screen shows a stock item's picture, description
' and price. DisplayInfo finds the item code in frmParent.StockItemDs's first table. A blank code,
' "New" or an unknown code shows frmParent's placeholder picture and an empty name.
Imports System.IO

Public Class frmPictureDisplay

  Private Sub frmPictureDisplay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    FormDesign.formProperties(Me)
    Me.DoubleBuffered = True
    Me.TopMost = True

    Dim screenBouds As Rectangle = Screen.GetWorkingArea(Me)
    ' The form's bottom sits 200 pixels above the working area's bottom, e.g. a bottom of 1040 and
    ' a height of 300 give a top of 540.
    Me.Location = New Point(screenBouds.Right - Me.Size.Width, screenBouds.Bottom - Me.Size.Height - 200)
    lblItemName.Font = New Font("Comic Sans MS", 18, FontStyle.Underline Or FontStyle.Bold)
    lblItemPrice.Font = New Font("Comic Sans MS", 24, FontStyle.Underline Or FontStyle.Bold)

  End Sub

  Public Sub DisplayInfo(ByVal ItemCode)

    If ItemCode <> "" And ItemCode <> "New" Then
      Dim SearchRows() As DataRow = Nothing
      ' Doubling single quotes keeps a code like O'Neil literal inside the filter.
      SearchRows = frmParent.StockItemDs.Tables(0).Select("ItemCode='" & ItemCode.replace("'", "''") & "'")

      ' An upper bound of -1 means no row matched.
      If SearchRows.GetUpperBound(0) < 0 Then
        PicStocks.Image = frmParent.PicNoImage.Image
        lblItemName.Text = ""
        lblItemPrice.Text = "0.0" & frmParent.BaseCurrencyName
        Exit Sub
      End If

      Try
        ' Null or empty image data, and bytes that fail to decode, both get the placeholder.
        If SearchRows(0).Item("ItemImages").ToString <> "" Then

          Dim imgbytes As Byte() = CType(SearchRows(0).Item("ItemImages"), Byte())
          Dim ms As MemoryStream = New MemoryStream(imgbytes)

          With PicStocks
            .Image = System.Drawing.Image.FromStream(ms)
            .SizeMode = PictureBoxSizeMode.CenterImage
            .BorderStyle = BorderStyle.Fixed3D
          End With

        Else
          PicStocks.Image = frmParent.PicNoImage.Image
        End If
      Catch ex As Exception
        PicStocks.Image = frmParent.PicNoImage.Image
      End Try

      lblItemName.Text = SearchRows(0).Item("StockDesc")
      ' "Standard" turns 1234.5 into 1,234.50.
      lblItemPrice.Text = Format(SearchRows(0).Item("UnitPrice"), "Standard") & "  " & frmParent.BaseCurrencyName

    Else
      PicStocks.Image = frmParent.PicNoImage.Image
      lblItemName.Text = ""
      lblItemPrice.Text = "0.0  " & frmParent.BaseCurrencyName

    End If
      
  End Sub

End Class
