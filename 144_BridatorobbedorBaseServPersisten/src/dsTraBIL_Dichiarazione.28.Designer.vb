Option Strict Off
Option Explicit On

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_008Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property IresCorrente(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.IresCorrenteColumn), Me.dtBIL_008.IresCorrenteColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IrapCorrente() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.IrapCorrenteColumn), Me.dtBIL_008.IrapCorrenteColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.IrapCorrenteColumn), value, Me.dtBIL_008.IrapCorrenteColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property IrapCorrente(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.IrapCorrenteColumn), Me.dtBIL_008.IrapCorrenteColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.ImpSostColumn), Me.dtBIL_008.ImpSostColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.ImpSostColumn), value, Me.dtBIL_008.ImpSostColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.ImpSostColumn), Me.dtBIL_008.ImpSostColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotCanoniLeasing() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.TotCanoniLeasingColumn), Me.dtBIL_008.TotCanoniLeasingColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.TotCanoniLeasingColumn), value, Me.dtBIL_008.TotCanoniLeasingColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotCanoniLeasing(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.TotCanoniLeasingColumn), Me.dtBIL_008.TotCanoniLeasingColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EditCampiTribComp() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_008.EditCampiTribCompColumn), Me.dtBIL_008.EditCampiTribCompColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.EditCampiTribCompColumn), value, Me.dtBIL_008.EditCampiTribCompColumn.ColumnName)
            End Set
        End Property
        
        Public Property EditCampiImpDiff() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_008.EditCampiImpDiffColumn), Me.dtBIL_008.EditCampiImpDiffColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.EditCampiImpDiffColumn), value, Me.dtBIL_008.EditCampiImpDiffColumn.ColumnName)
            End Set
        End Property
        
        Public Property EditCampiPerdFisc() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_008.EditCampiPerdFiscColumn), Me.dtBIL_008.EditCampiPerdFiscColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.EditCampiPerdFiscColumn), value, Me.dtBIL_008.EditCampiPerdFiscColumn.ColumnName)
            End Set
        End Property
        
        Public Property ProvenienzaTribComp() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_008.ProvenienzaTribCompColumn), Me.dtBIL_008.ProvenienzaTribCompColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.ProvenienzaTribCompColumn), value, Me.dtBIL_008.ProvenienzaTribCompColumn.ColumnName)
            End Set
        End Property
        
        Public Property Blocca205() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_008.Blocca205Column), Me.dtBIL_008.Blocca205Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.Blocca205Column), value, Me.dtBIL_008.Blocca205Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca206() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_008.Blocca206Column), Me.dtBIL_008.Blocca206Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.Blocca206Column), value, Me.dtBIL_008.Blocca206Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca207() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_008.Blocca207Column), Me.dtBIL_008.Blocca207Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.Blocca207Column), value, Me.dtBIL_008.Blocca207Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca208() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_008.Blocca208Column), Me.dtBIL_008.Blocca208Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.Blocca208Column), value, Me.dtBIL_008.Blocca208Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca209() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_008.Blocca209Column), Me.dtBIL_008.Blocca209Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.Blocca209Column), value, Me.dtBIL_008.Blocca209Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca210() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_008.Blocca210Column), Me.dtBIL_008.Blocca210Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.Blocca210Column), value, Me.dtBIL_008.Blocca210Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca203() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_008.Blocca203Column), Me.dtBIL_008.Blocca203Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.Blocca203Column), value, Me.dtBIL_008.Blocca203Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca204() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_008.Blocca204Column), Me.dtBIL_008.Blocca204Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.Blocca204Column), value, Me.dtBIL_008.Blocca204Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca191() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_008.Blocca191Column), Me.dtBIL_008.Blocca191Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.Blocca191Column), value, Me.dtBIL_008.Blocca191Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca192() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_008.Blocca192Column), Me.dtBIL_008.Blocca192Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.Blocca192Column), value, Me.dtBIL_008.Blocca192Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca193() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_008.Blocca193Column), Me.dtBIL_008.Blocca193Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.Blocca193Column), value, Me.dtBIL_008.Blocca193Column.ColumnName)
            End Set
        End Property
        
        Public Property [_BIL_001RowParent]() As _BIL_001Row
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("BIL_001BIL_008")),_BIL_001Row)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("BIL_001BIL_008"))
            End Set
        End Property
    End Class
    
End Class
