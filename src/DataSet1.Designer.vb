''' <summary>
''' The questions of the paper: table azmoon, bound to Form1's grid and read by the report.
''' </summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class DataSet1
    Inherits Global.System.Data.DataSet

    Private tableazmoon As azmoonDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSet1"
        Me.tableazmoon = New azmoonDataTable()
        Me.Tables.Add(Me.tableazmoon)
    End Sub

    Public ReadOnly Property azmoon() As azmoonDataTable
        Get
            Return Me.tableazmoon
        End Get
    End Property

    Partial Public Class azmoonDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            MyBase.New("azmoon")
            Me.Columns.Add("ID", GetType(Integer))
            Me.Columns.Add("matn", GetType(String))
            Me.Columns.Add("barom", GetType(Double))
            Me.Columns.Add("Line_count", GetType(Integer))
        End Sub

        Public Function AddazmoonRow(ByVal ID As Integer, ByVal matn As String, ByVal barom As Double, ByVal Line_count As Integer) As Global.System.Data.DataRow
            Return Me.Rows.Add(ID, matn, barom, Line_count)
        End Function
    End Class
End Class
