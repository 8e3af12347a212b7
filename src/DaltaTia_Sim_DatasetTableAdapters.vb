Namespace DaltaTia_Sim_DatasetTableAdapters

    ''' <summary>
    ''' Fills DaltaTia_Sim_Dataset's Simulated_Results_By_Chapter table with the Simulated rows that GradeByChapter
    ''' wrote for the current user and product, in chapter order. The historical analysis's adapter
    ''' reads the Adaptive rows through FillByMode.
    ''' </summary>
    Partial Public Class Simulated_Results_By_ChapterTableAdapter
        Inherits System.ComponentModel.Component

        ''' <summary>
        ''' m_ClearBeforeFill starts True, so each fill replaces the table's rows. Set
        ''' ClearBeforeFill to False first to append to the rows already there.
        ''' </summary>
        Private m_ClearBeforeFill As Boolean = True
        Public Property ClearBeforeFill() As Boolean
            Get
                Return m_ClearBeforeFill
            End Get
            Set(ByVal value As Boolean)
                m_ClearBeforeFill = value
            End Set
        End Property

        Public Overridable Function Fill(ByVal dataTable As DaltaTia_Sim_Dataset.Simulated_Results_By_ChapterDataTable) As Integer
            Return FillByMode(dataTable, "Simulated")
        End Function

        ''' <summary>
        ''' The parameter is a plain DataTable, so the Simulated and the Adaptive typed tables can
        ''' share one query. Only the mode text passed in differs.
        ''' </summary>
        Protected Function FillByMode(ByVal dataTable As DataTable, ByVal mode As String) As Integer
            ' The table is cleared before the connection opens, so a fill that then fails leaves
            ' the table empty.
            If m_ClearBeforeFill Then dataTable.Clear()
            Dim cn As IDbConnection = CreateConnection(APP_DALTATIA_STRING)
            Dim cm As IDbCommand = cn.CreateCommand
            cm.CommandText = "SELECT ChapterDesc, ChapterCode, Correct, Wrong, NotAnswered FROM Simulated_Results_By_Chapter" _
                & " WHERE User_ID = ? AND Product_ID = ? AND Mode = ? ORDER BY ChapterCode"
            ' The "?" placeholders are positional, so the values must be added in the WHERE
            ' clause's order: user, product, mode.
            For Each value As Object In New Object() {intCurrentUserID, APP_PRODUCT_ID, mode}
                Dim p As IDbDataParameter = cm.CreateParameter
                p.Value = value
                cm.Parameters.Add(p)
            Next
            cn.Open()
            Try
                ' The result counts the rows added. With clearing on, that is every row loaded.
                ' With clearing off, appending 5 rows to a table of 3 returns 5.
                Dim rowsBefore As Integer = dataTable.Rows.Count
                dataTable.Load(cm.ExecuteReader())
                Return dataTable.Rows.Count - rowsBefore
            Finally
                cm.Dispose()
                cn.Close()
            End Try
        End Function
    End Class
End Namespace
