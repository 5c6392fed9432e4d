''' <summary>
''' The typed data set that FGrstZuw's designer places on the form (LROOE with its
''' LROOEBindingSource). Nothing reads tables from it: the form fills its grid from its own
''' queries, so the set is a named, empty DataSet.
''' </summary>
Partial Public Class LROOE
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "LROOE"
    End Sub

End Class
