Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_regione As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents lbl_altitudine As System.Windows.Forms.Label
    Friend WithEvents lbl_provincia As System.Windows.Forms.Label
    Friend WithEvents cmb_classeRugosità As System.Windows.Forms.ComboBox
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents lbl_rugosità As System.Windows.Forms.Label
    Friend WithEvents Pbx_rugosità As System.Windows.Forms.PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents rdb_6 As System.Windows.Forms.RadioButton
    Friend WithEvents rdb_5 As System.Windows.Forms.RadioButton
    Friend WithEvents rdb_4 As System.Windows.Forms.RadioButton
    Friend WithEvents rdb_3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdb_2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdb_1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents lbl_pressFin As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents lbl_pressCin As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents lbl_velRif As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents txt_coeffDinamico As System.Windows.Forms.TextBox
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents txt_coeffForma As System.Windows.Forms.TextBox
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Txt_esposTop As System.Windows.Forms.TextBox
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents lbl_esposizioneNeve As System.Windows.Forms.Label
    Friend WithEvents cmb_EsposNeve As System.Windows.Forms.ComboBox
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents txt_angCop As System.Windows.Forms.TextBox
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents lbl_Qneve As System.Windows.Forms.Label
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents lbl_mu As System.Windows.Forms.Label
    Friend WithEvents Label121 As System.Windows.Forms.Label

End Class
