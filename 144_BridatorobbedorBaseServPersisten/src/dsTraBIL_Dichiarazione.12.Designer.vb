Option Strict Off
Option Explicit On

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_005Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property BIII1dbisRivalTot As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1dbisRivalTotColumn), Me.dtBIL_005.BIII1dbisRivalTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII1dbisRivalTotColumn), value, Me.dtBIL_005.BIII1dbisRivalTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1dbisRivalTot(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1dbisRivalTotColumn), Me.dtBIL_005.BIII1dbisRivalTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1dbisSvalTot As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1dbisSvalTotColumn), Me.dtBIL_005.BIII1dbisSvalTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII1dbisSvalTotColumn), value, Me.dtBIL_005.BIII1dbisSvalTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1dbisSvalTot(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1dbisSvalTotColumn), Me.dtBIL_005.BIII1dbisSvalTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1Column), Me.dtBIL_005.BIII1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII1Column), value, Me.dtBIL_005.BIII1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1Column), Me.dtBIL_005.BIII1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_BIII1 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.Q_BIII1Column), Me.dtBIL_005.Q_BIII1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.Q_BIII1Column), value, Me.dtBIL_005.Q_BIII1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_BIII1(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.Q_BIII1Column), Me.dtBIL_005.Q_BIII1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1Incre As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1IncreColumn), Me.dtBIL_005.BIII1IncreColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII1IncreColumn), value, Me.dtBIL_005.BIII1IncreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1Incre(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1IncreColumn), Me.dtBIL_005.BIII1IncreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1Decre As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1DecreColumn), Me.dtBIL_005.BIII1DecreColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII1DecreColumn), value, Me.dtBIL_005.BIII1DecreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1Decre(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1DecreColumn), Me.dtBIL_005.BIII1DecreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1Sval As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1SvalColumn), Me.dtBIL_005.BIII1SvalColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII1SvalColumn), value, Me.dtBIL_005.BIII1SvalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1Sval(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1SvalColumn), Me.dtBIL_005.BIII1SvalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1Rival As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1RivalColumn), Me.dtBIL_005.BIII1RivalColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII1RivalColumn), value, Me.dtBIL_005.BIII1RivalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1Rival(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1RivalColumn), Me.dtBIL_005.BIII1RivalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1Ricla As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1RiclaColumn), Me.dtBIL_005.BIII1RiclaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII1RiclaColumn), value, Me.dtBIL_005.BIII1RiclaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1Ricla(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1RiclaColumn), Me.dtBIL_005.BIII1RiclaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1AltreVar As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1AltreVarColumn), Me.dtBIL_005.BIII1AltreVarColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII1AltreVarColumn), value, Me.dtBIL_005.BIII1AltreVarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1AltreVar(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1AltreVarColumn), Me.dtBIL_005.BIII1AltreVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1TotVar As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1TotVarColumn), Me.dtBIL_005.BIII1TotVarColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII1TotVarColumn), value, Me.dtBIL_005.BIII1TotVarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1TotVar(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1TotVarColumn), Me.dtBIL_005.BIII1TotVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1Costo As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1CostoColumn), Me.dtBIL_005.BIII1CostoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII1CostoColumn), value, Me.dtBIL_005.BIII1CostoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1Costo(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1CostoColumn), Me.dtBIL_005.BIII1CostoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1RivalTot As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1RivalTotColumn), Me.dtBIL_005.BIII1RivalTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII1RivalTotColumn), value, Me.dtBIL_005.BIII1RivalTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1RivalTot(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1RivalTotColumn), Me.dtBIL_005.BIII1RivalTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1SvalTot As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1SvalTotColumn), Me.dtBIL_005.BIII1SvalTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII1SvalTotColumn), value, Me.dtBIL_005.BIII1SvalTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1SvalTot(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1SvalTotColumn), Me.dtBIL_005.BIII1SvalTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII3 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII3Column), Me.dtBIL_005.BIII3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII3Column), value, Me.dtBIL_005.BIII3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII3(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII3Column), Me.dtBIL_005.BIII3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_BIII3 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.Q_BIII3Column), Me.dtBIL_005.Q_BIII3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.Q_BIII3Column), value, Me.dtBIL_005.Q_BIII3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_BIII3(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.Q_BIII3Column), Me.dtBIL_005.Q_BIII3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII3Incre As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII3IncreColumn), Me.dtBIL_005.BIII3IncreColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII3IncreColumn), value, Me.dtBIL_005.BIII3IncreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII3Incre(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII3IncreColumn), Me.dtBIL_005.BIII3IncreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII3Decre As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII3DecreColumn), Me.dtBIL_005.BIII3DecreColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII3DecreColumn), value, Me.dtBIL_005.BIII3DecreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII3Decre(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII3DecreColumn), Me.dtBIL_005.BIII3DecreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII3Sval As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII3SvalColumn), Me.dtBIL_005.BIII3SvalColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII3SvalColumn), value, Me.dtBIL_005.BIII3SvalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII3Sval(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII3SvalColumn), Me.dtBIL_005.BIII3SvalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII3Rival As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII3RivalColumn), Me.dtBIL_005.BIII3RivalColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII3RivalColumn), value, Me.dtBIL_005.BIII3RivalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII3Rival(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII3RivalColumn), Me.dtBIL_005.BIII3RivalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII3Ricla As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII3RiclaColumn), Me.dtBIL_005.BIII3RiclaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII3RiclaColumn), value, Me.dtBIL_005.BIII3RiclaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII3Ricla(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII3RiclaColumn), Me.dtBIL_005.BIII3RiclaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII3AltreVar As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII3AltreVarColumn), Me.dtBIL_005.BIII3AltreVarColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII3AltreVarColumn), value, Me.dtBIL_005.BIII3AltreVarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII3AltreVar(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII3AltreVarColumn), Me.dtBIL_005.BIII3AltreVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class
