' TEMPORARY placeholders so the build reaches layer 2; the dataset work replaces and deletes this file.
Partial Public Class DataSetChg
    Public Class DataRow
        Inherits Global.System.Data.DataRow
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
    Public Class InfoDataTable
        Inherits Global.System.Data.DataTable
    End Class
    Public Class Data2Row
        Inherits Global.System.Data.DataRow
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
    Public Class Info2Row
        Inherits Global.System.Data.DataRow
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
    Public Delegate Sub Data2RowChangeEventHandler(ByVal sender As Object, ByVal e As EventArgs)
    Public Delegate Sub Info2RowChangeEventHandler(ByVal sender As Object, ByVal e As EventArgs)
End Class
Partial Public Class DataSetWeb
    Public Class WebPresets2Row
        Inherits Global.System.Data.DataRow
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
    Public Delegate Sub WebPresetsRowChangeEventHandler(ByVal sender As Object, ByVal e As EventArgs)
    Public Delegate Sub WebPresets2RowChangeEventHandler(ByVal sender As Object, ByVal e As EventArgs)
End Class
Public Class DataSetExport
    Inherits Global.System.Data.DataSet
End Class
Public Class DataSetLog
    Inherits Global.System.Data.DataSet
End Class
