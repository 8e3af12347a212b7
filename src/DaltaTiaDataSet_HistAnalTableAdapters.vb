Namespace DaltaTiaDataSet_HistAnalTableAdapters

    ''' <summary>
    ''' Fills DaltaTiaDataSet_HistAnal's Simulated_Results_By_Chapter table with the Adaptive rows that
    ''' GradeByChapter wrote for the current user and product, in chapter order.
    ''' </summary>
    Partial Public Class Simulated_Results_By_ChapterTableAdapter
        Inherits DaltaTia_Sim_DatasetTableAdapters.Simulated_Results_By_ChapterTableAdapter

        Public Overloads Function Fill(ByVal dataTable As DaltaTiaDataSet_HistAnal.Simulated_Results_By_ChapterDataTable) As Integer
            Return FillByMode(dataTable, "Adaptive")
        End Function
    End Class
End Namespace
