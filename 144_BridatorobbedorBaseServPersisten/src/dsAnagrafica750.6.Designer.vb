Option Strict Off
Option Explicit On

Partial Public Class dsAnagrafica750
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property RichU() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichUColumn), Me.dt750_088.RichUColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.RichUColumn), value, Me.dt750_088.RichUColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichV() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichVColumn), Me.dt750_088.RichVColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.RichVColumn), value, Me.dt750_088.RichVColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichV_2() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichV_2Column), Me.dt750_088.RichV_2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.RichV_2Column), value, Me.dt750_088.RichV_2Column.ColumnName)
            End Set
        End Property
        
        Public Property RichW() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichWColumn), Me.dt750_088.RichWColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.RichWColumn), value, Me.dt750_088.RichWColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichX() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichXColumn), Me.dt750_088.RichXColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.RichXColumn), value, Me.dt750_088.RichXColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichDI() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichDIColumn), Me.dt750_088.RichDIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.RichDIColumn), value, Me.dt750_088.RichDIColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichVO() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichVOColumn), Me.dt750_088.RichVOColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.RichVOColumn), value, Me.dt750_088.RichVOColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichComp() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichCompColumn), Me.dt750_088.RichCompColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.RichCompColumn), value, Me.dt750_088.RichCompColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichAcconti() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichAccontiColumn), Me.dt750_088.RichAccontiColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.RichAccontiColumn), value, Me.dt750_088.RichAccontiColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichSocNoOp() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichSocNoOpColumn), Me.dt750_088.RichSocNoOpColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.RichSocNoOpColumn), value, Me.dt750_088.RichSocNoOpColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompAC() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompACColumn), Me.dt750_088.CompACColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompACColumn), value, Me.dt750_088.CompACColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompFC() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompFCColumn), Me.dt750_088.CompFCColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompFCColumn), value, Me.dt750_088.CompFCColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompOP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompOPColumn), Me.dt750_088.CompOPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompOPColumn), value, Me.dt750_088.CompOPColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompA() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompAColumn), Me.dt750_088.CompAColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompAColumn), value, Me.dt750_088.CompAColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompB() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompBColumn), Me.dt750_088.CompBColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompBColumn), value, Me.dt750_088.CompBColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompD() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompDColumn), Me.dt750_088.CompDColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompDColumn), value, Me.dt750_088.CompDColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompE() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompEColumn), Me.dt750_088.CompEColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompEColumn), value, Me.dt750_088.CompEColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompF() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompFColumn), Me.dt750_088.CompFColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompFColumn), value, Me.dt750_088.CompFColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompG() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompGColumn), Me.dt750_088.CompGColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompGColumn), value, Me.dt750_088.CompGColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompTR() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompTRColumn), Me.dt750_088.CompTRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompTRColumn), value, Me.dt750_088.CompTRColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompH() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompHColumn), Me.dt750_088.CompHColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompHColumn), value, Me.dt750_088.CompHColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompIrap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompIrapColumn), Me.dt750_088.CompIrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompIrapColumn), value, Me.dt750_088.CompIrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompJ() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompJColumn), Me.dt750_088.CompJColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompJColumn), value, Me.dt750_088.CompJColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompO_I() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompO_IColumn), Me.dt750_088.CompO_IColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompO_IColumn), value, Me.dt750_088.CompO_IColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompO_II() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompO_IIColumn), Me.dt750_088.CompO_IIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompO_IIColumn), value, Me.dt750_088.CompO_IIColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompO_II_2() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompO_II_2Column), Me.dt750_088.CompO_II_2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompO_II_2Column), value, Me.dt750_088.CompO_II_2Column.ColumnName)
            End Set
        End Property
        
        Public Property CompO_II_3() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompO_II_3Column), Me.dt750_088.CompO_II_3Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompO_II_3Column), value, Me.dt750_088.CompO_II_3Column.ColumnName)
            End Set
        End Property
        
        Public Property CompL() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompLColumn), Me.dt750_088.CompLColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompLColumn), value, Me.dt750_088.CompLColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompM() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompMColumn), Me.dt750_088.CompMColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompMColumn), value, Me.dt750_088.CompMColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompN() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompNColumn), Me.dt750_088.CompNColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompNColumn), value, Me.dt750_088.CompNColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompS() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompSColumn), Me.dt750_088.CompSColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompSColumn), value, Me.dt750_088.CompSColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompPColumn), Me.dt750_088.CompPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompPColumn), value, Me.dt750_088.CompPColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompQ() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompQColumn), Me.dt750_088.CompQColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompQColumn), value, Me.dt750_088.CompQColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompT() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompTColumn), Me.dt750_088.CompTColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompTColumn), value, Me.dt750_088.CompTColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompU() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompUColumn), Me.dt750_088.CompUColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompUColumn), value, Me.dt750_088.CompUColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompV() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompVColumn), Me.dt750_088.CompVColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompVColumn), value, Me.dt750_088.CompVColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompV_2() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompV_2Column), Me.dt750_088.CompV_2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompV_2Column), value, Me.dt750_088.CompV_2Column.ColumnName)
            End Set
        End Property
        
        Public Property CompW() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompWColumn), Me.dt750_088.CompWColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompWColumn), value, Me.dt750_088.CompWColumn.ColumnName)
            End Set
        End Property
    End Class
    
End Class
