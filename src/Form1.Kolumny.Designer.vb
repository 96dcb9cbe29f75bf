Imports System.Data.SqlClient
Imports ADODB

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is still disposed even if disposing a child
        ' component throws, so that failure cannot leave the form itself undisposed.
        Try
            ' disposing is False when this runs from the finalizer, and managed components are
            ' then left alone. components stays Nothing when the designer created nothing that
            ' needs the container, hence the check.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents DGV_Wyroby_Wartosc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Wyroby_Nazwa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Wyroby_Magazyn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Surowce_ROWid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Surowce_id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Surowce_TWR_USL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Surowce_Receptura As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Surowce_Kod As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Surowce_JMsurowca As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Surowce_Ilosc0 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Surowce_Ilosc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Surowce_IloscZreki As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Surowce_Cena As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Surowce_CenaZreki As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Surowce_Wartosc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Surowce_Nazwa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Surowce_Magazyn As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
