'''<summary>
'''Model-to-series table of the device models: D_Name is the model, D_Group its series.
'''MDIParentmain.AssignDvInfo fills the first table.
'''</summary>
Partial Public Class dsDevice
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsDevice"
        Dim tableDevice As New Global.System.Data.DataTable("Device")
        tableDevice.Columns.Add("D_Name", GetType(String))
        tableDevice.Columns.Add("D_Group", GetType(String))
        Me.Tables.Add(tableDevice)
    End Sub

End Class
