Option Strict Off
Option Explicit On

Partial Public Class dsAnagrafica750
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property CompX As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompXColumn), dt750_088.CompXColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompXColumn), value, dt750_088.CompXColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompDI As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompDIColumn), dt750_088.CompDIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompDIColumn), value, dt750_088.CompDIColumn.ColumnName)
            End Set
        End Property
        
        Public Property Comp_VO As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Comp_VOColumn), dt750_088.Comp_VOColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Comp_VOColumn), value, dt750_088.Comp_VOColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompComp As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompCompColumn), dt750_088.CompCompColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompCompColumn), value, dt750_088.CompCompColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompAcconti As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompAccontiColumn), dt750_088.CompAccontiColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompAccontiColumn), value, dt750_088.CompAccontiColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompSocNoOp As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompSocNoOpColumn), dt750_088.CompSocNoOpColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompSocNoOpColumn), value, dt750_088.CompSocNoOpColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompEC As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompECColumn), dt750_088.CompECColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompECColumn), value, dt750_088.CompECColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompAC As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompACColumn), dt750_088.Old_CompACColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompACColumn), value, dt750_088.Old_CompACColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompFC As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompFCColumn), dt750_088.Old_CompFCColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompFCColumn), value, dt750_088.Old_CompFCColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompOP As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompOPColumn), dt750_088.Old_CompOPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompOPColumn), value, dt750_088.Old_CompOPColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompA As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompAColumn), dt750_088.Old_CompAColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompAColumn), value, dt750_088.Old_CompAColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompB As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompBColumn), dt750_088.Old_CompBColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompBColumn), value, dt750_088.Old_CompBColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompD As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompDColumn), dt750_088.Old_CompDColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompDColumn), value, dt750_088.Old_CompDColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompE As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompEColumn), dt750_088.Old_CompEColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompEColumn), value, dt750_088.Old_CompEColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompF As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompFColumn), dt750_088.Old_CompFColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompFColumn), value, dt750_088.Old_CompFColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompG As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompGColumn), dt750_088.Old_CompGColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompGColumn), value, dt750_088.Old_CompGColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompH As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompHColumn), dt750_088.Old_CompHColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompHColumn), value, dt750_088.Old_CompHColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompIrap As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompIrapColumn), dt750_088.Old_CompIrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompIrapColumn), value, dt750_088.Old_CompIrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompJ As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompJColumn), dt750_088.Old_CompJColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompJColumn), value, dt750_088.Old_CompJColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompK As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompKColumn), dt750_088.Old_CompKColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompKColumn), value, dt750_088.Old_CompKColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompL As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompLColumn), dt750_088.Old_CompLColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompLColumn), value, dt750_088.Old_CompLColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompM As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompMColumn), dt750_088.Old_CompMColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompMColumn), value, dt750_088.Old_CompMColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompN As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompNColumn), dt750_088.Old_CompNColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompNColumn), value, dt750_088.Old_CompNColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompO As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompOColumn), dt750_088.Old_CompOColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompOColumn), value, dt750_088.Old_CompOColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompP As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompPColumn), dt750_088.Old_CompPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompPColumn), value, dt750_088.Old_CompPColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompQ As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompQColumn), dt750_088.Old_CompQColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompQColumn), value, dt750_088.Old_CompQColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompT As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompTColumn), dt750_088.Old_CompTColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompTColumn), value, dt750_088.Old_CompTColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompU As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompUColumn), dt750_088.Old_CompUColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompUColumn), value, dt750_088.Old_CompUColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompV As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompVColumn), dt750_088.Old_CompVColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompVColumn), value, dt750_088.Old_CompVColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompV_2 As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompV_2Column), dt750_088.Old_CompV_2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompV_2Column), value, dt750_088.Old_CompV_2Column.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompW As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompWColumn), dt750_088.Old_CompWColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompWColumn), value, dt750_088.Old_CompWColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompX As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompXColumn), dt750_088.Old_CompXColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompXColumn), value, dt750_088.Old_CompXColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompS As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompSColumn), dt750_088.Old_CompSColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompSColumn), value, dt750_088.Old_CompSColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompComp As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompCompColumn), dt750_088.Old_CompCompColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompCompColumn), value, dt750_088.Old_CompCompColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompEC As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompECColumn), dt750_088.Old_CompECColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompECColumn), value, dt750_088.Old_CompECColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompSocNoOp As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompSocNoOpColumn), dt750_088.Old_CompSocNoOpColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompSocNoOpColumn), value, dt750_088.Old_CompSocNoOpColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompA_F As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompA_FColumn), dt750_088.CompA_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompA_FColumn), value, dt750_088.CompA_FColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
