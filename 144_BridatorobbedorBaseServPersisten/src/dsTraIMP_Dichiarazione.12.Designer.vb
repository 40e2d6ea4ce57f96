Partial Public Class dsTraIMP_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _IMP_044Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dtIMP_044 As _IMP_044DataTable
        
        Public Property SpeDedParziale As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_044.SpeDedParzialeColumn), dtIMP_044.SpeDedParzialeColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtIMP_044.SpeDedParzialeColumn), value, dtIMP_044.SpeDedParzialeColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SpeDedParziale(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_044.SpeDedParzialeColumn), dtIMP_044.SpeDedParzialeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SpeDedParziale75 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_044.SpeDedParziale75Column), dtIMP_044.SpeDedParziale75Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtIMP_044.SpeDedParziale75Column), value, dtIMP_044.SpeDedParziale75Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SpeDedParziale75(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_044.SpeDedParziale75Column), dtIMP_044.SpeDedParziale75Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RicGestCaratt As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_044.RicGestCarattColumn), dtIMP_044.RicGestCarattColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtIMP_044.RicGestCarattColumn), value, dtIMP_044.RicGestCarattColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RicGestCaratt(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_044.RicGestCarattColumn), dtIMP_044.RicGestCarattColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RapprLimDed As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_044.RapprLimDedColumn), dtIMP_044.RapprLimDedColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtIMP_044.RapprLimDedColumn), value, dtIMP_044.RapprLimDedColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RapprLimDed(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_044.RapprLimDedColumn), dtIMP_044.RapprLimDedColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SpeAlb As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_044.SpeAlbColumn), dtIMP_044.SpeAlbColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtIMP_044.SpeAlbColumn), value, dtIMP_044.SpeAlbColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SpeAlb(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_044.SpeAlbColumn), dtIMP_044.SpeAlbColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SpeAlbDed As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_044.SpeAlbDedColumn), dtIMP_044.SpeAlbDedColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtIMP_044.SpeAlbDedColumn), value, dtIMP_044.SpeAlbDedColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SpeAlbDed(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_044.SpeAlbDedColumn), dtIMP_044.SpeAlbDedColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RegForfSucc As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtIMP_044.RegForfSuccColumn), dtIMP_044.RegForfSuccColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtIMP_044.RegForfSuccColumn), value, dtIMP_044.RegForfSuccColumn.ColumnName)
            End Set
        End Property
        
        Public Property SpPubblicita As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_044.SpPubblicitaColumn), dtIMP_044.SpPubblicitaColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtIMP_044.SpPubblicitaColumn), value, dtIMP_044.SpPubblicitaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SpPubblicita(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_044.SpPubblicitaColumn), dtIMP_044.SpPubblicitaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CompPosDivAltAPF As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_044.CompPosDivAltAPFColumn), dtIMP_044.CompPosDivAltAPFColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtIMP_044.CompPosDivAltAPFColumn), value, dtIMP_044.CompPosDivAltAPFColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CompPosDivAltAPF(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_044.CompPosDivAltAPFColumn), dtIMP_044.CompPosDivAltAPFColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CompNegDivAltAPF As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_044.CompNegDivAltAPFColumn), dtIMP_044.CompNegDivAltAPFColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtIMP_044.CompNegDivAltAPFColumn), value, dtIMP_044.CompNegDivAltAPFColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CompNegDivAltAPF(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_044.CompNegDivAltAPFColumn), dtIMP_044.CompNegDivAltAPFColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CausaEsclStudi As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(dtIMP_044.CausaEsclStudiColumn), dtIMP_044.CausaEsclStudiColumn.ColumnName)
            End Get
            Set
                If ("0|1|2|3|4|5|6|7|10|13|14".Contains(value.ToString) = False) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna CausaEsclStudi della tabella IMP_044", value.ToString))
                Else
                    MyBase.SetField(MyBase.Item(dtIMP_044.CausaEsclStudiColumn), value, dtIMP_044.CausaEsclStudiColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property Sys_NumArc As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtIMP_044.Sys_NumArcColumn), dtIMP_044.Sys_NumArcColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtIMP_044.Sys_NumArcColumn), value, dtIMP_044.Sys_NumArcColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_Identity As Integer
            Get
                Return MyBase.GetFieldInt(MyBase.Item(dtIMP_044.Sys_IdentityColumn), dtIMP_044.Sys_IdentityColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtIMP_044.Sys_IdentityColumn), value, dtIMP_044.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_NumDic As Integer
            Get
                Return MyBase.GetFieldInt(MyBase.Item(dtIMP_044.Sys_NumDicColumn), dtIMP_044.Sys_NumDicColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtIMP_044.Sys_NumDicColumn), value, dtIMP_044.Sys_NumDicColumn.ColumnName)
            End Set
        End Property
        
        Public Property _IMP_001RowParent As _IMP_001Row
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("IMP_001IMP_044")),_IMP_001Row)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("IMP_001IMP_044"))
            End Set
        End Property
    End Class
    
End Class
