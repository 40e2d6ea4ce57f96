Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _BIL_005Row
        Inherits DataRowBase

        ''' <summary>
        ''' This is the read-write amount for CII1Entro. Bridator getter passes False for sign handling,
        ''' so callers that need the flag must use the overload that takes bolNegative.
        ''' </summary>
        Public Property CII1Entro() As Int64
            Get
                ' The cell index and the column name both come from the same column object.
                ' Renaming the column in the table therefore cannot put the two arguments out of
                ' step.
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII1EntroColumn), Me.dtBIL_005.CII1EntroColumn.ColumnName, False)
            End Get
            Set
                ' Writes go through SetField rather than assigning the cell directly. SetField
                ' gets the cell, the new value and the column name, so any handling it applies on
                ' write covers every property here.
                Me.SetField(Me(Me.dtBIL_005.CII1EntroColumn), value, Me.dtBIL_005.CII1EntroColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload reads the same cell as the plain getter above. It forwards the caller's
        ''' sign flag to GetFieldlong, while the plain getter always passes False. The two differ
        ''' only in that flag.
        ''' </summary>
        Public ReadOnly Property CII1Entro(ByVal bolNegative As Boolean) As Int64
            Get
                ' Only the third argument differs from the plain getter. Any change to which
                ' column this property uses must be made in both accessors.
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII1EntroColumn), Me.dtBIL_005.CII1EntroColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CII1Oltre() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII1OltreColumn), Me.dtBIL_005.CII1OltreColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.CII1OltreColumn), value, Me.dtBIL_005.CII1OltreColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CII1Oltre(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII1OltreColumn), Me.dtBIL_005.CII1OltreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CII1Oltre5() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII1Oltre5Column), Me.dtBIL_005.CII1Oltre5Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.CII1Oltre5Column), value, Me.dtBIL_005.CII1Oltre5Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CII1Oltre5(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII1Oltre5Column), Me.dtBIL_005.CII1Oltre5Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' CII2 through CII5 each begin with a base column and a Var column, while CII1 begins at
        ''' Entro. Every member follows the same pattern: a read-write property and a read-only
        ''' overload that takes bolNegative.
        ''' </summary>
        Public Property CII2() As Int64
            Get
                ' Both the index and the name come from CII2Column. When copying a pair of
                ' accessors for a new column, update all four column references, or the value and
                ' the name will point at different columns.
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII2Column), Me.dtBIL_005.CII2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.CII2Column), value, Me.dtBIL_005.CII2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CII2(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII2Column), Me.dtBIL_005.CII2Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Var columns use the same sign-flag mechanism as the other amount columns. Nothing here
        ''' treats a variation differently from a balance, so any sign treatment comes from
        ''' GetFieldlong and the flag the caller passes.
        ''' </summary>
        Public Property CII2Var() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII2VarColumn), Me.dtBIL_005.CII2VarColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.CII2VarColumn), value, Me.dtBIL_005.CII2VarColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CII2Var(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII2VarColumn), Me.dtBIL_005.CII2VarColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CII2Entro() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII2EntroColumn), Me.dtBIL_005.CII2EntroColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.CII2EntroColumn), value, Me.dtBIL_005.CII2EntroColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CII2Entro(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII2EntroColumn), Me.dtBIL_005.CII2EntroColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CII2Oltre() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII2OltreColumn), Me.dtBIL_005.CII2OltreColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.CII2OltreColumn), value, Me.dtBIL_005.CII2OltreColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CII2Oltre(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII2OltreColumn), Me.dtBIL_005.CII2OltreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CII2Oltre5() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII2Oltre5Column), Me.dtBIL_005.CII2Oltre5Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.CII2Oltre5Column), value, Me.dtBIL_005.CII2Oltre5Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CII2Oltre5(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII2Oltre5Column), Me.dtBIL_005.CII2Oltre5Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The CII3 group has the same five columns as CII2. Keep the two groups in step when
        ''' adding or renaming members, because callers may treat them uniformly.
        ''' </summary>
        Public Property CII3() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII3Column), Me.dtBIL_005.CII3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.CII3Column), value, Me.dtBIL_005.CII3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CII3(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII3Column), Me.dtBIL_005.CII3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CII3Var() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII3VarColumn), Me.dtBIL_005.CII3VarColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.CII3VarColumn), value, Me.dtBIL_005.CII3VarColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CII3Var(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII3VarColumn), Me.dtBIL_005.CII3VarColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CII3Entro() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII3EntroColumn), Me.dtBIL_005.CII3EntroColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.CII3EntroColumn), value, Me.dtBIL_005.CII3EntroColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CII3Entro(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII3EntroColumn), Me.dtBIL_005.CII3EntroColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CII3Oltre() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII3OltreColumn), Me.dtBIL_005.CII3OltreColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.CII3OltreColumn), value, Me.dtBIL_005.CII3OltreColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CII3Oltre(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII3OltreColumn), Me.dtBIL_005.CII3OltreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CII3Oltre5() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII3Oltre5Column), Me.dtBIL_005.CII3Oltre5Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.CII3Oltre5Column), value, Me.dtBIL_005.CII3Oltre5Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CII3Oltre5(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII3Oltre5Column), Me.dtBIL_005.CII3Oltre5Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The CII4 group repeats the same column set and the same getter pair for each column.
        ''' </summary>
        Public Property CII4() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII4Column), Me.dtBIL_005.CII4Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.CII4Column), value, Me.dtBIL_005.CII4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CII4(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII4Column), Me.dtBIL_005.CII4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CII4Var() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII4VarColumn), Me.dtBIL_005.CII4VarColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.CII4VarColumn), value, Me.dtBIL_005.CII4VarColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CII4Var(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII4VarColumn), Me.dtBIL_005.CII4VarColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CII4Entro() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII4EntroColumn), Me.dtBIL_005.CII4EntroColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.CII4EntroColumn), value, Me.dtBIL_005.CII4EntroColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CII4Entro(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII4EntroColumn), Me.dtBIL_005.CII4EntroColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CII4Oltre() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII4OltreColumn), Me.dtBIL_005.CII4OltreColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.CII4OltreColumn), value, Me.dtBIL_005.CII4OltreColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CII4Oltre(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII4OltreColumn), Me.dtBIL_005.CII4OltreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CII4Oltre5() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII4Oltre5Column), Me.dtBIL_005.CII4Oltre5Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.CII4Oltre5Column), value, Me.dtBIL_005.CII4Oltre5Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CII4Oltre5(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII4Oltre5Column), Me.dtBIL_005.CII4Oltre5Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The CII5 group also follows the same layout, and bridator setters use SetField like every
        ''' other group.
        ''' </summary>
        Public Property CII5() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII5Column), Me.dtBIL_005.CII5Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.CII5Column), value, Me.dtBIL_005.CII5Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CII5(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII5Column), Me.dtBIL_005.CII5Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CII5Var() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII5VarColumn), Me.dtBIL_005.CII5VarColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.CII5VarColumn), value, Me.dtBIL_005.CII5VarColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CII5Var(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII5VarColumn), Me.dtBIL_005.CII5VarColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CII5Entro() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII5EntroColumn), Me.dtBIL_005.CII5EntroColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.CII5EntroColumn), value, Me.dtBIL_005.CII5EntroColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CII5Entro(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII5EntroColumn), Me.dtBIL_005.CII5EntroColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CII5Oltre() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII5OltreColumn), Me.dtBIL_005.CII5OltreColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.CII5OltreColumn), value, Me.dtBIL_005.CII5OltreColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CII5Oltre(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII5OltreColumn), Me.dtBIL_005.CII5OltreColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Like every member of the row, this stores an Int64, so amounts handled through this
        ''' class are whole numbers with no fractional part.
        ''' </summary>
        Public Property CII5Oltre5() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII5Oltre5Column), Me.dtBIL_005.CII5Oltre5Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.CII5Oltre5Column), value, Me.dtBIL_005.CII5Oltre5Column.ColumnName)
            End Set
        End Property

    End Class

End Class
