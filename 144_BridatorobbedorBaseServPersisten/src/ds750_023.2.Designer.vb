Option Strict Off
Option Explicit On

Partial Public Class ds750_023
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_023Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dt750_023 As _750_023DataTable
        
        '''<summary>
        '''Represents the property of the DataTable column 'ProventiNoleggio'.
        '''</summary>
        Public Property ProventiNoleggio() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.ProventiNoleggioColumn), Me.dt750_023.ProventiNoleggioColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.ProventiNoleggioColumn), value, Me.dt750_023.ProventiNoleggioColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'ProventiNoleggio'.
        '''</summary>
        Public ReadOnly Property ProventiNoleggio(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.ProventiNoleggioColumn), Me.dt750_023.ProventiNoleggioColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'ImpostaNoleggio'.
        '''</summary>
        Public Property ImpostaNoleggio() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.ImpostaNoleggioColumn), Me.dt750_023.ImpostaNoleggioColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.ImpostaNoleggioColumn), value, Me.dt750_023.ImpostaNoleggioColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'ImpostaNoleggio'.
        '''</summary>
        Public ReadOnly Property ImpostaNoleggio(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.ImpostaNoleggioColumn), Me.dt750_023.ImpostaNoleggioColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q94ValNor'.
        '''</summary>
        Public Property Q94ValNor() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q94ValNorColumn), Me.dt750_023.Q94ValNorColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q94ValNorColumn), value, Me.dt750_023.Q94ValNorColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q94ValNor'.
        '''</summary>
        Public ReadOnly Property Q94ValNor(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q94ValNorColumn), Me.dt750_023.Q94ValNorColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q94CosFis'.
        '''</summary>
        Public Property Q94CosFis() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q94CosFisColumn), Me.dt750_023.Q94CosFisColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q94CosFisColumn), value, Me.dt750_023.Q94CosFisColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q94CosFis'.
        '''</summary>
        Public ReadOnly Property Q94CosFis(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q94CosFisColumn), Me.dt750_023.Q94CosFisColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q94Differ'.
        '''</summary>
        Public Property Q94Differ() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q94DifferColumn), Me.dt750_023.Q94DifferColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q94DifferColumn), value, Me.dt750_023.Q94DifferColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q94Differ'.
        '''</summary>
        Public ReadOnly Property Q94Differ(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q94DifferColumn), Me.dt750_023.Q94DifferColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q95ValNor'.
        '''</summary>
        Public Property Q95ValNor() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q95ValNorColumn), Me.dt750_023.Q95ValNorColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q95ValNorColumn), value, Me.dt750_023.Q95ValNorColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q95ValNor'.
        '''</summary>
        Public ReadOnly Property Q95ValNor(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q95ValNorColumn), Me.dt750_023.Q95ValNorColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q95CosFis'.
        '''</summary>
        Public Property Q95CosFis() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q95CosFisColumn), Me.dt750_023.Q95CosFisColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q95CosFisColumn), value, Me.dt750_023.Q95CosFisColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q95CosFis'.
        '''</summary>
        Public ReadOnly Property Q95CosFis(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q95CosFisColumn), Me.dt750_023.Q95CosFisColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q95Differ'.
        '''</summary>
        Public Property Q95Differ() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q95DifferColumn), Me.dt750_023.Q95DifferColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q95DifferColumn), value, Me.dt750_023.Q95DifferColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q95Differ'.
        '''</summary>
        Public ReadOnly Property Q95Differ(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q95DifferColumn), Me.dt750_023.Q95DifferColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q96Impon'.
        '''</summary>
        Public Property Q96Impon() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q96ImponColumn), Me.dt750_023.Q96ImponColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q96ImponColumn), value, Me.dt750_023.Q96ImponColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q96Impon'.
        '''</summary>
        Public ReadOnly Property Q96Impon(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q96ImponColumn), Me.dt750_023.Q96ImponColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q96SocNoOp'.
        '''</summary>
        Public Property Q96SocNoOp() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_023.Q96SocNoOpColumn), Me.dt750_023.Q96SocNoOpColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q96SocNoOpColumn), value, Me.dt750_023.Q96SocNoOpColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q96ImpSos'.
        '''</summary>
        Public Property Q96ImpSos() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q96ImpSosColumn), Me.dt750_023.Q96ImpSosColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q96ImpSosColumn), value, Me.dt750_023.Q96ImpSosColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q96ImpSos'.
        '''</summary>
        Public ReadOnly Property Q96ImpSos(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q96ImpSosColumn), Me.dt750_023.Q96ImpSosColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q97Impon'.
        '''</summary>
        Public Property Q97Impon() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q97ImponColumn), Me.dt750_023.Q97ImponColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q97ImponColumn), value, Me.dt750_023.Q97ImponColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q97Impon'.
        '''</summary>
        Public ReadOnly Property Q97Impon(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q97ImponColumn), Me.dt750_023.Q97ImponColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q97ImpSos'.
        '''</summary>
        Public Property Q97ImpSos() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q97ImpSosColumn), Me.dt750_023.Q97ImpSosColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q97ImpSosColumn), value, Me.dt750_023.Q97ImpSosColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q97ImpSos'.
        '''</summary>
        Public ReadOnly Property Q97ImpSos(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q97ImpSosColumn), Me.dt750_023.Q97ImpSosColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'DataScad'.
        '''</summary>
        Public Property DataScad() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_023.DataScadColumn), Me.dt750_023.DataScadColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.DataScadColumn), value, Me.dt750_023.DataScadColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q98UtilieRis'.
        '''</summary>
        Public Property Q98UtilieRis() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q98UtilieRisColumn), Me.dt750_023.Q98UtilieRisColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q98UtilieRisColumn), value, Me.dt750_023.Q98UtilieRisColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q98UtilieRis'.
        '''</summary>
        Public ReadOnly Property Q98UtilieRis(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q98UtilieRisColumn), Me.dt750_023.Q98UtilieRisColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q98ImpSost'.
        '''</summary>
        Public Property Q98ImpSost() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q98ImpSostColumn), Me.dt750_023.Q98ImpSostColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q98ImpSostColumn), value, Me.dt750_023.Q98ImpSostColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q98ImpSost'.
        '''</summary>
        Public ReadOnly Property Q98ImpSost(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q98ImpSostColumn), Me.dt750_023.Q98ImpSostColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q110ValMagg'.
        '''</summary>
        Public Property Q110ValMagg() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q110ValMaggColumn), Me.dt750_023.Q110ValMaggColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q110ValMaggColumn), value, Me.dt750_023.Q110ValMaggColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q110ValMagg'.
        '''</summary>
        Public ReadOnly Property Q110ValMagg(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q110ValMaggColumn), Me.dt750_023.Q110ValMaggColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q110Imp'.
        '''</summary>
        Public Property Q110Imp() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q110ImpColumn), Me.dt750_023.Q110ImpColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q110ImpColumn), value, Me.dt750_023.Q110ImpColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q110Imp'.
        '''</summary>
        Public ReadOnly Property Q110Imp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q110ImpColumn), Me.dt750_023.Q110ImpColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q110Aliq'.
        '''</summary>
        Public Property Q110Aliq() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_023.Q110AliqColumn), Me.dt750_023.Q110AliqColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q110AliqColumn), value, Me.dt750_023.Q110AliqColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q110Aliq'.
        '''</summary>
        Public ReadOnly Property Q110Aliq(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_023.Q110AliqColumn), Me.dt750_023.Q110AliqColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q111ValMagg'.
        '''</summary>
        Public Property Q111ValMagg() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q111ValMaggColumn), Me.dt750_023.Q111ValMaggColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q111ValMaggColumn), value, Me.dt750_023.Q111ValMaggColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q111ValMagg'.
        '''</summary>
        Public ReadOnly Property Q111ValMagg(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q111ValMaggColumn), Me.dt750_023.Q111ValMaggColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q111ValElim'.
        '''</summary>
        Public Property Q111ValElim() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q111ValElimColumn), Me.dt750_023.Q111ValElimColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q111ValElimColumn), value, Me.dt750_023.Q111ValElimColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q111ValElim'.
        '''</summary>
        Public ReadOnly Property Q111ValElim(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q111ValElimColumn), Me.dt750_023.Q111ValElimColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q111Diff'.
        '''</summary>
        Public Property Q111Diff() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q111DiffColumn), Me.dt750_023.Q111DiffColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q111DiffColumn), value, Me.dt750_023.Q111DiffColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q111Diff'.
        '''</summary>
        Public ReadOnly Property Q111Diff(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q111DiffColumn), Me.dt750_023.Q111DiffColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q111Imp'.
        '''</summary>
        Public Property Q111Imp() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q111ImpColumn), Me.dt750_023.Q111ImpColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q111ImpColumn), value, Me.dt750_023.Q111ImpColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q111Imp'.
        '''</summary>
        Public ReadOnly Property Q111Imp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q111ImpColumn), Me.dt750_023.Q111ImpColumn.ColumnName, bolNegative)
            End Get
        End Property
    End Class
    
End Class
