Partial Class Form1
    Inherits JK_Bibliotekax_4.Form_Pusta

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents RadioButton_UZ_BrakProduktuNaDzien As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_UZ_BrakSurowca As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_UZ_ALL As System.Windows.Forms.RadioButton
    Friend WithEvents DTP_StanNa As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button_Generuj As System.Windows.Forms.Button
    Friend WithEvents Button_Filtruj_UZ As System.Windows.Forms.Button
    Friend WithEvents TextBox_UZ_Filtruj As System.Windows.Forms.TextBox
    Friend WithEvents Button_Odswiez As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton_CenaWazona As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_CenaCennik As System.Windows.Forms.RadioButton
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents DGV_Surowce As System.Windows.Forms.DataGridView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button_Filtruj_Surowce As System.Windows.Forms.Button
    Friend WithEvents TextBox_Surowce_Filtruj As System.Windows.Forms.TextBox
    Friend WithEvents Panel_ALL As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents DGV_Wyroby As System.Windows.Forms.DataGridView
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Button_Filtruj_Wyroby As System.Windows.Forms.Button
    Friend WithEvents TextBox_Wyroby_Filtruj As System.Windows.Forms.TextBox
    Friend WithEvents DGV_Wyroby_IloscJMpods As System.Windows.Forms.DataGridViewTextBoxColumn
    Public WithEvents DGV_UZ As System.Windows.Forms.DataGridView
    Friend WithEvents Button_Dodaj_Surowiec As System.Windows.Forms.Button
    Friend WithEvents Button_Usun_Surowiec As System.Windows.Forms.Button
    Friend WithEvents Button_Usun_Wyrob As System.Windows.Forms.Button
    Friend WithEvents Button_Dodaj_Wyrob As System.Windows.Forms.Button
    Friend WithEvents DGV_UZ_Nazwa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_Wielokrotnosc As System.Windows.Forms.NumericUpDown
    Friend WithEvents DGV_Wyroby_ROWid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Wyroby_id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Wyroby_TWR_USL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Wyroby_Receptura As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Wyroby_Kod As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Wyroby_JM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Wyroby_Ilosc0 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Wyroby_Ilosc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Wyroby_IloscZreki As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Wyroby_Cena As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Wyroby_CenaWyrobu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Wyroby_CenaZreki As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
