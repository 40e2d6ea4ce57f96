Partial Public Class ds750_088
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property RichV_2() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichV_2Column), dt750_088.RichV_2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.RichV_2Column), value, dt750_088.RichV_2Column.ColumnName)
            End Set
        End Property
        
        Public Property RichW() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichWColumn), dt750_088.RichWColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.RichWColumn), value, dt750_088.RichWColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichX() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichXColumn), dt750_088.RichXColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.RichXColumn), value, dt750_088.RichXColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichDI() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichDIColumn), dt750_088.RichDIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.RichDIColumn), value, dt750_088.RichDIColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichVO() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichVOColumn), dt750_088.RichVOColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.RichVOColumn), value, dt750_088.RichVOColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichComp() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichCompColumn), dt750_088.RichCompColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.RichCompColumn), value, dt750_088.RichCompColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichAcconti() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichAccontiColumn), dt750_088.RichAccontiColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.RichAccontiColumn), value, dt750_088.RichAccontiColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichSocNoOp() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichSocNoOpColumn), dt750_088.RichSocNoOpColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.RichSocNoOpColumn), value, dt750_088.RichSocNoOpColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompAC() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompACColumn), dt750_088.CompACColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompACColumn), value, dt750_088.CompACColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompFC() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompFCColumn), dt750_088.CompFCColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompFCColumn), value, dt750_088.CompFCColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompOP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompOPColumn), dt750_088.CompOPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompOPColumn), value, dt750_088.CompOPColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompA() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompAColumn), dt750_088.CompAColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompAColumn), value, dt750_088.CompAColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompB() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompBColumn), dt750_088.CompBColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompBColumn), value, dt750_088.CompBColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompD() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompDColumn), dt750_088.CompDColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompDColumn), value, dt750_088.CompDColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompE() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompEColumn), dt750_088.CompEColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompEColumn), value, dt750_088.CompEColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompF() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompFColumn), dt750_088.CompFColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompFColumn), value, dt750_088.CompFColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompG() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompGColumn), dt750_088.CompGColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompGColumn), value, dt750_088.CompGColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompTR() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompTRColumn), dt750_088.CompTRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompTRColumn), value, dt750_088.CompTRColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompH() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompHColumn), dt750_088.CompHColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompHColumn), value, dt750_088.CompHColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompIrap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompIrapColumn), dt750_088.CompIrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompIrapColumn), value, dt750_088.CompIrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompJ() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompJColumn), dt750_088.CompJColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompJColumn), value, dt750_088.CompJColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompO_I() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompO_IColumn), dt750_088.CompO_IColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompO_IColumn), value, dt750_088.CompO_IColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompO_II() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompO_IIColumn), dt750_088.CompO_IIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompO_IIColumn), value, dt750_088.CompO_IIColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompO_II_2() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompO_II_2Column), dt750_088.CompO_II_2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompO_II_2Column), value, dt750_088.CompO_II_2Column.ColumnName)
            End Set
        End Property
        
        Public Property CompO_II_3() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompO_II_3Column), dt750_088.CompO_II_3Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompO_II_3Column), value, dt750_088.CompO_II_3Column.ColumnName)
            End Set
        End Property
        
        Public Property CompL() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompLColumn), dt750_088.CompLColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompLColumn), value, dt750_088.CompLColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompM() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompMColumn), dt750_088.CompMColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompMColumn), value, dt750_088.CompMColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompN() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompNColumn), dt750_088.CompNColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompNColumn), value, dt750_088.CompNColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompS() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompSColumn), dt750_088.CompSColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompSColumn), value, dt750_088.CompSColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompPColumn), dt750_088.CompPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompPColumn), value, dt750_088.CompPColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompQ() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompQColumn), dt750_088.CompQColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompQColumn), value, dt750_088.CompQColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompT() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompTColumn), dt750_088.CompTColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompTColumn), value, dt750_088.CompTColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompU() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompUColumn), dt750_088.CompUColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompUColumn), value, dt750_088.CompUColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompV() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompVColumn), dt750_088.CompVColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompVColumn), value, dt750_088.CompVColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompV_2() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompV_2Column), dt750_088.CompV_2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompV_2Column), value, dt750_088.CompV_2Column.ColumnName)
            End Set
        End Property
        
        Public Property CompW() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompWColumn), dt750_088.CompWColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompWColumn), value, dt750_088.CompWColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompX() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompXColumn), dt750_088.CompXColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompXColumn), value, dt750_088.CompXColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompDI() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompDIColumn), dt750_088.CompDIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompDIColumn), value, dt750_088.CompDIColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
