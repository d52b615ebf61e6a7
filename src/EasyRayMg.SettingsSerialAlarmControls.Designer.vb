Partial Class EasyRayMg
    Inherits System.Windows.Forms.Form

    Friend WithEvents zg1 As ZedGraph.ZedGraphControl
    Friend WithEvents TextBoxSettings As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ModelliBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ModelliTableAdapter As EasyRayWinApp.GrayDataDataSetTableAdapters.modelliTableAdapter
    Friend WithEvents SettingsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents SettingsTableAdapter As EasyRayWinApp.GrayDataDataSetTableAdapters.settingsTableAdapter
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents SettingsBindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents SettingsBindingSource2 As System.Windows.Forms.BindingSource
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents LabelMsgGraphZg1 As System.Windows.Forms.Label
    Friend WithEvents ComboGraphZg1Unit As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents ButtonReadDatalogger As System.Windows.Forms.Button
    Friend WithEvents CommTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TimerResetToolStripProgBar As System.Windows.Forms.Timer
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxTriggerRange3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxTriggerRange2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxTriggerRange1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents LabelUSVTrigger As System.Windows.Forms.Label
    Public WithEvents TrackBar2 As System.Windows.Forms.TrackBar
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents TimerAttuatoreTonoAllarmi As System.Windows.Forms.Timer
    Friend WithEvents CpmDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DateAckDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TimeAckDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZoneDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents USvhDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MRhDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents DataloggerTableAdapter As EasyRayWinApp.GrayDataDataSetTableAdapters.dataloggerTableAdapter
End Class
