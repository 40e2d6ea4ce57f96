Option Strict Off
Option Explicit On

Partial Public Class ds750_088
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property NumL() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumLColumn), Me.dt750_088.NumLColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumLColumn), value, Me.dt750_088.NumLColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumL1() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumL1Column), Me.dt750_088.NumL1Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumL1Column), value, Me.dt750_088.NumL1Column.ColumnName)
            End Set
        End Property
        
        Public Property NumL2() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumL2Column), Me.dt750_088.NumL2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumL2Column), value, Me.dt750_088.NumL2Column.ColumnName)
            End Set
        End Property
        
        Public Property NumM() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumMColumn), Me.dt750_088.NumMColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumMColumn), value, Me.dt750_088.NumMColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumMSezI() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumMSezIColumn), Me.dt750_088.NumMSezIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumMSezIColumn), value, Me.dt750_088.NumMSezIColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumMSezII() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumMSezIIColumn), Me.dt750_088.NumMSezIIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumMSezIIColumn), value, Me.dt750_088.NumMSezIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumMSezIII() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumMSezIIIColumn), Me.dt750_088.NumMSezIIIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumMSezIIIColumn), value, Me.dt750_088.NumMSezIIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumMSezIV() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumMSezIVColumn), Me.dt750_088.NumMSezIVColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumMSezIVColumn), value, Me.dt750_088.NumMSezIVColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumMSezV() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumMSezVColumn), Me.dt750_088.NumMSezVColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumMSezVColumn), value, Me.dt750_088.NumMSezVColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumMSezVII() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumMSezVIIColumn), Me.dt750_088.NumMSezVIIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumMSezVIIColumn), value, Me.dt750_088.NumMSezVIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumO() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumOColumn), Me.dt750_088.NumOColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumOColumn), value, Me.dt750_088.NumOColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumOSezI() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumOSezIColumn), Me.dt750_088.NumOSezIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumOSezIColumn), value, Me.dt750_088.NumOSezIColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumOSezII() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumOSezIIColumn), Me.dt750_088.NumOSezIIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumOSezIIColumn), value, Me.dt750_088.NumOSezIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumP() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumPColumn), Me.dt750_088.NumPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumPColumn), value, Me.dt750_088.NumPColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumQ() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumQColumn), Me.dt750_088.NumQColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumQColumn), value, Me.dt750_088.NumQColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumQSezIII() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumQSezIIIColumn), Me.dt750_088.NumQSezIIIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumQSezIIIColumn), value, Me.dt750_088.NumQSezIIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumQSezVIB() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumQSezVIBColumn), Me.dt750_088.NumQSezVIBColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumQSezVIBColumn), value, Me.dt750_088.NumQSezVIBColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumQSezXIX() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumQSezXIXColumn), Me.dt750_088.NumQSezXIXColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumQSezXIXColumn), value, Me.dt750_088.NumQSezXIXColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumS() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumSColumn), Me.dt750_088.NumSColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumSColumn), value, Me.dt750_088.NumSColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumS_F() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumS_FColumn), Me.dt750_088.NumS_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumS_FColumn), value, Me.dt750_088.NumS_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumS_G() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumS_GColumn), Me.dt750_088.NumS_GColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumS_GColumn), value, Me.dt750_088.NumS_GColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumS_N() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumS_NColumn), Me.dt750_088.NumS_NColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumS_NColumn), value, Me.dt750_088.NumS_NColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumS_RighiS41() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumS_RighiS41Column), Me.dt750_088.NumS_RighiS41Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumS_RighiS41Column), value, Me.dt750_088.NumS_RighiS41Column.ColumnName)
            End Set
        End Property
        
        Public Property Filler01() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.Filler01Column), Me.dt750_088.Filler01Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Filler01Column), value, Me.dt750_088.Filler01Column.ColumnName)
            End Set
        End Property
        
        Public Property NumS_RighiRAI() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumS_RighiRAIColumn), Me.dt750_088.NumS_RighiRAIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumS_RighiRAIColumn), value, Me.dt750_088.NumS_RighiRAIColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumS_RighiS401() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumS_RighiS401Column), Me.dt750_088.NumS_RighiS401Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumS_RighiS401Column), value, Me.dt750_088.NumS_RighiS401Column.ColumnName)
            End Set
        End Property
        
        Public Property NumS_RighiS402() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumS_RighiS402Column), Me.dt750_088.NumS_RighiS402Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumS_RighiS402Column), value, Me.dt750_088.NumS_RighiS402Column.ColumnName)
            End Set
        End Property
        
        Public Property NumT() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumTColumn), Me.dt750_088.NumTColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumTColumn), value, Me.dt750_088.NumTColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumTSezIII() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumTSezIIIColumn), Me.dt750_088.NumTSezIIIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumTSezIIIColumn), value, Me.dt750_088.NumTSezIIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumTSezPart() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumTSezPartColumn), Me.dt750_088.NumTSezPartColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumTSezPartColumn), value, Me.dt750_088.NumTSezPartColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumTSezVIII() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumTSezVIIIColumn), Me.dt750_088.NumTSezVIIIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumTSezVIIIColumn), value, Me.dt750_088.NumTSezVIIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumU() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumUColumn), Me.dt750_088.NumUColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumUColumn), value, Me.dt750_088.NumUColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumUSezI() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumUSezIColumn), Me.dt750_088.NumUSezIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumUSezIColumn), value, Me.dt750_088.NumUSezIColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumUSezIIIA() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumUSezIIIAColumn), Me.dt750_088.NumUSezIIIAColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumUSezIIIAColumn), value, Me.dt750_088.NumUSezIIIAColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumUSezIIIB() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumUSezIIIBColumn), Me.dt750_088.NumUSezIIIBColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumUSezIIIBColumn), value, Me.dt750_088.NumUSezIIIBColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumUSezIIIC_3() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumUSezIIIC_3Column), Me.dt750_088.NumUSezIIIC_3Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumUSezIIIC_3Column), value, Me.dt750_088.NumUSezIIIC_3Column.ColumnName)
            End Set
        End Property
        
        Public Property NumUSezIIIC_4() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumUSezIIIC_4Column), Me.dt750_088.NumUSezIIIC_4Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumUSezIIIC_4Column), value, Me.dt750_088.NumUSezIIIC_4Column.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
