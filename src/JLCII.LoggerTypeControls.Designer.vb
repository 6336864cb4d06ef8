Partial Class JLCII
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Voltage0 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Voltage00 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents BaseLog As System.Windows.Forms.CheckBox
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents busmaster As System.Windows.Forms.Button
    Friend WithEvents Sniffer As System.Windows.Forms.Button
    Friend WithEvents PoleDis As System.Windows.Forms.RichTextBox
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents BaudrateCorr As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Tselect As System.Windows.Forms.ComboBox
    Friend WithEvents V1select As System.Windows.Forms.ComboBox
    Friend WithEvents V2select As System.Windows.Forms.ComboBox
    Friend WithEvents JLog2select As System.Windows.Forms.ComboBox
    Friend WithEvents Sdescriptor As System.Windows.Forms.TextBox
    Friend WithEvents JLog20select As System.Windows.Forms.ComboBox
    Friend WithEvents V20select As System.Windows.Forms.ComboBox
    Friend WithEvents ExtTempSensors_reduced As System.Windows.Forms.ComboBox
    Friend WithEvents Telemetry_reduced As System.Windows.Forms.ComboBox
    Friend WithEvents Telemetry_reduced_CC As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents WebBrowser2 As System.Windows.Forms.WebBrowser
    Friend WithEvents WebBrowser22 As System.Windows.Forms.WebBrowser
    Friend WithEvents WebBrowser3 As System.Windows.Forms.WebBrowser
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents PictureBox15 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox18 As System.Windows.Forms.PictureBox
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents WebBrowser4 As System.Windows.Forms.WebBrowser
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents WebBrowser5 As System.Windows.Forms.WebBrowser
    Friend WithEvents WebBrowser6 As System.Windows.Forms.WebBrowser
    Friend WithEvents WebBrowser7 As System.Windows.Forms.WebBrowser
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents WebBrowser8 As System.Windows.Forms.WebBrowser

End Class
