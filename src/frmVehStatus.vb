Public Class frmVehStatus
    Inherits Form
    Friend lblVehicle As New Label
    Friend cmbstatus As New ComboBox
    Friend notestxt As New TextBox
End Class
