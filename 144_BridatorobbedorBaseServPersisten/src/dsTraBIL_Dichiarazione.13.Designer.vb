Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase
    
    Partial Public Class _BIL_005Row
        Inherits DataRowBase
        
        Public Property BIII2aOltre() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2aOltreColumn), Me.dtBIL_005.BIII2aOltreColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2aOltreColumn), value, Me.dtBIL_005.BIII2aOltreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2aOltre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2aOltreColumn), Me.dtBIL_005.BIII2aOltreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII2aOltre5() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2aOltre5Column), Me.dtBIL_005.BIII2aOltre5Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2aOltre5Column), value, Me.dtBIL_005.BIII2aOltre5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2aOltre5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2aOltre5Column), Me.dtBIL_005.BIII2aOltre5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII2b() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2bColumn), Me.dtBIL_005.BIII2bColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2bColumn), value, Me.dtBIL_005.BIII2bColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2b(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2bColumn), Me.dtBIL_005.BIII2bColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII2bVar() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2bVarColumn), Me.dtBIL_005.BIII2bVarColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2bVarColumn), value, Me.dtBIL_005.BIII2bVarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2bVar(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2bVarColumn), Me.dtBIL_005.BIII2bVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII2bEntro() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2bEntroColumn), Me.dtBIL_005.BIII2bEntroColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2bEntroColumn), value, Me.dtBIL_005.BIII2bEntroColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2bEntro(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2bEntroColumn), Me.dtBIL_005.BIII2bEntroColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII2bOltre() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2bOltreColumn), Me.dtBIL_005.BIII2bOltreColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2bOltreColumn), value, Me.dtBIL_005.BIII2bOltreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2bOltre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2bOltreColumn), Me.dtBIL_005.BIII2bOltreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII2bOltre5() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2bOltre5Column), Me.dtBIL_005.BIII2bOltre5Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2bOltre5Column), value, Me.dtBIL_005.BIII2bOltre5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2bOltre5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2bOltre5Column), Me.dtBIL_005.BIII2bOltre5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII2c() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2cColumn), Me.dtBIL_005.BIII2cColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2cColumn), value, Me.dtBIL_005.BIII2cColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2c(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2cColumn), Me.dtBIL_005.BIII2cColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII2cVar() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2cVarColumn), Me.dtBIL_005.BIII2cVarColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2cVarColumn), value, Me.dtBIL_005.BIII2cVarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2cVar(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2cVarColumn), Me.dtBIL_005.BIII2cVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII2cEntro() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2cEntroColumn), Me.dtBIL_005.BIII2cEntroColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2cEntroColumn), value, Me.dtBIL_005.BIII2cEntroColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2cEntro(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2cEntroColumn), Me.dtBIL_005.BIII2cEntroColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII2cOltre() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2cOltreColumn), Me.dtBIL_005.BIII2cOltreColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2cOltreColumn), value, Me.dtBIL_005.BIII2cOltreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2cOltre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2cOltreColumn), Me.dtBIL_005.BIII2cOltreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII2cOltre5() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2cOltre5Column), Me.dtBIL_005.BIII2cOltre5Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2cOltre5Column), value, Me.dtBIL_005.BIII2cOltre5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2cOltre5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2cOltre5Column), Me.dtBIL_005.BIII2cOltre5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII2d() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2dColumn), Me.dtBIL_005.BIII2dColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2dColumn), value, Me.dtBIL_005.BIII2dColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2d(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2dColumn), Me.dtBIL_005.BIII2dColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII2dVar() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2dVarColumn), Me.dtBIL_005.BIII2dVarColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2dVarColumn), value, Me.dtBIL_005.BIII2dVarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2dVar(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2dVarColumn), Me.dtBIL_005.BIII2dVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII2dEntro() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2dEntroColumn), Me.dtBIL_005.BIII2dEntroColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2dEntroColumn), value, Me.dtBIL_005.BIII2dEntroColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2dEntro(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2dEntroColumn), Me.dtBIL_005.BIII2dEntroColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII2dOltre() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2dOltreColumn), Me.dtBIL_005.BIII2dOltreColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2dOltreColumn), value, Me.dtBIL_005.BIII2dOltreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2dOltre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2dOltreColumn), Me.dtBIL_005.BIII2dOltreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII2dOltre5() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2dOltre5Column), Me.dtBIL_005.BIII2dOltre5Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2dOltre5Column), value, Me.dtBIL_005.BIII2dOltre5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2dOltre5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2dOltre5Column), Me.dtBIL_005.BIII2dOltre5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII2dbis() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2dbisColumn), Me.dtBIL_005.BIII2dbisColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2dbisColumn), value, Me.dtBIL_005.BIII2dbisColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2dbis(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2dbisColumn), Me.dtBIL_005.BIII2dbisColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII2dbisVar() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2dbisVarColumn), Me.dtBIL_005.BIII2dbisVarColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2dbisVarColumn), value, Me.dtBIL_005.BIII2dbisVarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2dbisVar(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2dbisVarColumn), Me.dtBIL_005.BIII2dbisVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII2dbisEntro() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2dbisEntroColumn), Me.dtBIL_005.BIII2dbisEntroColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2dbisEntroColumn), value, Me.dtBIL_005.BIII2dbisEntroColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2dbisEntro(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2dbisEntroColumn), Me.dtBIL_005.BIII2dbisEntroColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII2dbisOltre() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2dbisOltreColumn), Me.dtBIL_005.BIII2dbisOltreColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2dbisOltreColumn), value, Me.dtBIL_005.BIII2dbisOltreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2dbisOltre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2dbisOltreColumn), Me.dtBIL_005.BIII2dbisOltreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII2dbisOltre5() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2dbisOltre5Column), Me.dtBIL_005.BIII2dbisOltre5Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2dbisOltre5Column), value, Me.dtBIL_005.BIII2dbisOltre5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2dbisOltre5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2dbisOltre5Column), Me.dtBIL_005.BIII2dbisOltre5Column.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class
