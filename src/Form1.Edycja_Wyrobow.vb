' Handles the end of an edit in the products grid. It checks the manual quantity and price
' correction cells, recomputes the row's value, and copies both corrections into the matching data
' row. The data rows come from the Tag of the row selected in DGV_UZ, so that grid must have a
' selected row whose Tag was filled beforehand. Each correction cell is cleaned on its own. The
' value then uses, for price and for quantity, the correction if it applies and the base figure if
' it does not.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports JK_Bibliotekax_4
Imports System.Runtime.InteropServices


Partial Public Class Form1


    Private Sub DGV_Wyroby_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_Wyroby.CellEndEdit
        Dim DGVRow As DataGridViewRow = DGV_Wyroby.Rows(e.RowIndex)
        ' The Tag is indexed late-bound, and element 1 is expected to hold the DataRow array for
        ' the selected item; SelectedRows(0) throws if no row is selected.
        Dim Rows_Wyroby() As DataRow = DGV_UZ.SelectedRows(0).Tag(1)
        '----sprawdz czy zreki
        Try
            ' Runs only when the edited cell is the quantity correction. The dot is swapped for a
            ' comma and spaces are removed, so "1 234.5" reaches CDbl as "1234,5", which CDbl
            ' parses under the current culture.
            If e.ColumnIndex = DGVRow.Cells("DGV_Wyroby_IloscZreki").ColumnIndex Then
                ' Negative input is reset to 0 and flagged red, zero is kept and unflagged, and a
                ' positive number is stored back as a Double so later comparisons are numeric.
                If CDbl(DGVRow.Cells("DGV_Wyroby_IloscZreki").Value.ToString.Replace(".", ",").Replace(" ", "")) < 0 Then
                    DGVRow.Cells("DGV_Wyroby_IloscZreki").Value = 0
                    DGVRow.Cells("DGV_Wyroby_IloscZreki").Style.BackColor = Color.Red
                    DGVRow.Cells("DGV_Wyroby_IloscZreki").Style.SelectionBackColor = Color.Red
                ElseIf CDbl(DGVRow.Cells("DGV_Wyroby_IloscZreki").Value.ToString.Replace(".", ",").Replace(" ", "")) = 0 Then
                    DGVRow.Cells("DGV_Wyroby_IloscZreki").Value = 0
                    DGVRow.Cells("DGV_Wyroby_IloscZreki").Style.BackColor = Color.White
                    DGVRow.Cells("DGV_Wyroby_IloscZreki").Style.SelectionBackColor = Color.White
                Else
                    DGVRow.Cells("DGV_Wyroby_IloscZreki").Value = CDbl(DGVRow.Cells("DGV_Wyroby_IloscZreki").Value.ToString.Replace(".", ",").Replace(" ", ""))
                    DGVRow.Cells("DGV_Wyroby_IloscZreki").Style.BackColor = Color.White
                    DGVRow.Cells("DGV_Wyroby_IloscZreki").Style.SelectionBackColor = Color.White
                End If

            End If
        Catch ex As Exception
            ' Reached when the text cannot be parsed or the cell is empty, since calling ToString
            ' on Nothing throws. The cell is reset to 0 and marked red, which also makes the value
            ' fall back to the base quantity below.
            DGVRow.Cells("DGV_Wyroby_IloscZreki").Value = 0
            DGVRow.Cells("DGV_Wyroby_IloscZreki").Style.BackColor = Color.Red
            DGVRow.Cells("DGV_Wyroby_IloscZreki").Style.SelectionBackColor = Color.Red
            DGVRow.Cells("DGV_Wyroby_Wartosc").Value = Math.Round((DGVRow.Cells("DGV_Wyroby_Cena").Value * DGVRow.Cells("DGV_Wyroby_Ilosc").Value), 2, MidpointRounding.AwayFromZero)
        End Try
        Try
            ' Applies the same validation and red flagging to the price correction column.
            If e.ColumnIndex = DGVRow.Cells("DGV_Wyroby_CenaZreki").ColumnIndex Then
                If CDbl(DGVRow.Cells("DGV_Wyroby_CenaZreki").Value.ToString.Replace(".", ",").Replace(" ", "")) < 0 Then
                    DGVRow.Cells("DGV_Wyroby_CenaZreki").Value = 0
                    DGVRow.Cells("DGV_Wyroby_CenaZreki").Style.BackColor = Color.Red
                    DGVRow.Cells("DGV_Wyroby_CenaZreki").Style.SelectionBackColor = Color.Red
                ElseIf CDbl(DGVRow.Cells("DGV_Wyroby_CenaZreki").Value.ToString.Replace(".", ",").Replace(" ", "")) = 0 Then
                    DGVRow.Cells("DGV_Wyroby_CenaZreki").Value = 0
                    DGVRow.Cells("DGV_Wyroby_CenaZreki").Style.BackColor = Color.White
                    DGVRow.Cells("DGV_Wyroby_CenaZreki").Style.SelectionBackColor = Color.White
                Else
                    DGVRow.Cells("DGV_Wyroby_CenaZreki").Value = CDbl(DGVRow.Cells("DGV_Wyroby_CenaZreki").Value.ToString.Replace(".", ",").Replace(" ", ""))
                    DGVRow.Cells("DGV_Wyroby_CenaZreki").Style.BackColor = Color.White
                    DGVRow.Cells("DGV_Wyroby_CenaZreki").Style.SelectionBackColor = Color.White
                End If
            End If
        Catch ex As Exception
            DGVRow.Cells("DGV_Wyroby_CenaZreki").Value = 0
            DGVRow.Cells("DGV_Wyroby_CenaZreki").Style.BackColor = Color.Red
            DGVRow.Cells("DGV_Wyroby_CenaZreki").Style.SelectionBackColor = Color.Red
            DGVRow.Cells("DGV_Wyroby_Wartosc").Value = Math.Round((DGVRow.Cells("DGV_Wyroby_Cena").Value * DGVRow.Cells("DGV_Wyroby_Ilosc").Value), 2, MidpointRounding.AwayFromZero)
        End Try
        ' A correction counts only when it is above 0; otherwise the base price or quantity is
        ' used. For example, Cena 12.5, Ilosc 4, CenaZreki 0 and IloscZreki 3 give 12.5 × 3 =
        ' 37.5. Ties round away from zero at two decimals.
        DGVRow.Cells("DGV_Wyroby_Wartosc").Value = Math.Round((IIf(DGVRow.Cells("DGV_Wyroby_CenaZreki").Value > 0, DGVRow.Cells("DGV_Wyroby_CenaZreki").Value, DGVRow.Cells("DGV_Wyroby_Cena").Value) * IIf(DGVRow.Cells("DGV_Wyroby_IloscZreki").Value > 0, DGVRow.Cells("DGV_Wyroby_IloscZreki").Value, DGVRow.Cells("DGV_Wyroby_Ilosc").Value)), 2, MidpointRounding.AwayFromZero)

        ' The item with the same row id (_ROW_ID_) gets both corrections. If no item matches,
        ' nothing is stored.
        For Each Rows_Wyroby_CDR As DataRow In Rows_Wyroby
            If Rows_Wyroby_CDR("_ROW_ID_") = DGVRow.Cells("DGV_Wyroby_ROWid").Value Then
                ' The values are re-parsed from the cleaned cells, so a rejected entry is stored
                ' as 0.
                Rows_Wyroby_CDR("IloscZreki") = CDbl(DGVRow.Cells("DGV_Wyroby_IloscZreki").Value.ToString.Replace(".", ",").Replace(" ", ""))
                Rows_Wyroby_CDR("CenaZreki") = CDbl(DGVRow.Cells("DGV_Wyroby_CenaZreki").Value.ToString.Replace(".", ",").Replace(" ", ""))
                ' AcceptChanges marks the row Unchanged, so the row state does not report the
                ' corrections as pending modifications.
                Rows_Wyroby_CDR.AcceptChanges()
                ' Stops at the first row whose id matches.
                Exit Sub
            End If
        Next
    End Sub

End Class
