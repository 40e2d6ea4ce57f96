Partial Public Class ds750_031
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _750_031Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property EC19_EccResidua() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC19_EccResiduaColumn), Me.dt750_031.EC19_EccResiduaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC19_EccResiduaColumn), value, Me.dt750_031.EC19_EccResiduaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC19_EccResidua(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC19_EccResiduaColumn), Me.dt750_031.EC19_EccResiduaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TipoInsSezI() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_031.TipoInsSezIColumn), Me.dt750_031.TipoInsSezIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.TipoInsSezIColumn), value, Me.dt750_031.TipoInsSezIColumn.ColumnName)
            End Set
        End Property
        
        Public Property EC1_Bar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_031.EC1_BarColumn), Me.dt750_031.EC1_BarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC1_BarColumn), value, Me.dt750_031.EC1_BarColumn.ColumnName)
            End Set
        End Property
        
        Public Property EC2_Bar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_031.EC2_BarColumn), Me.dt750_031.EC2_BarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC2_BarColumn), value, Me.dt750_031.EC2_BarColumn.ColumnName)
            End Set
        End Property
        
        Public Property EC3_Bar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_031.EC3_BarColumn), Me.dt750_031.EC3_BarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC3_BarColumn), value, Me.dt750_031.EC3_BarColumn.ColumnName)
            End Set
        End Property
        
        Public Property EC4_Bar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_031.EC4_BarColumn), Me.dt750_031.EC4_BarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC4_BarColumn), value, Me.dt750_031.EC4_BarColumn.ColumnName)
            End Set
        End Property
        
        Public Property EC5_Bar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_031.EC5_BarColumn), Me.dt750_031.EC5_BarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC5_BarColumn), value, Me.dt750_031.EC5_BarColumn.ColumnName)
            End Set
        End Property
        
        Public Property EC6_Bar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_031.EC6_BarColumn), Me.dt750_031.EC6_BarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC6_BarColumn), value, Me.dt750_031.EC6_BarColumn.ColumnName)
            End Set
        End Property
        
        Public Property EC4_EccResMarchi() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC4_EccResMarchiColumn), Me.dt750_031.EC4_EccResMarchiColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC4_EccResMarchiColumn), value, Me.dt750_031.EC4_EccResMarchiColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC4_EccResMarchi(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC4_EccResMarchiColumn), Me.dt750_031.EC4_EccResMarchiColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC6_EccResMarchi() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC6_EccResMarchiColumn), Me.dt750_031.EC6_EccResMarchiColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC6_EccResMarchiColumn), value, Me.dt750_031.EC6_EccResMarchiColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC6_EccResMarchi(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC6_EccResMarchiColumn), Me.dt750_031.EC6_EccResMarchiColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC8_Man() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC8_ManColumn), Me.dt750_031.EC8_ManColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC8_ManColumn), value, Me.dt750_031.EC8_ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC8_Man(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC8_ManColumn), Me.dt750_031.EC8_ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC9_Man() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC9_ManColumn), Me.dt750_031.EC9_ManColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC9_ManColumn), value, Me.dt750_031.EC9_ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC9_Man(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC9_ManColumn), Me.dt750_031.EC9_ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC10_Man() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC10_ManColumn), Me.dt750_031.EC10_ManColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC10_ManColumn), value, Me.dt750_031.EC10_ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC10_Man(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC10_ManColumn), Me.dt750_031.EC10_ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC11_Man() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC11_ManColumn), Me.dt750_031.EC11_ManColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC11_ManColumn), value, Me.dt750_031.EC11_ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC11_Man(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC11_ManColumn), Me.dt750_031.EC11_ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC8_Bar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_031.EC8_BarColumn), Me.dt750_031.EC8_BarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC8_BarColumn), value, Me.dt750_031.EC8_BarColumn.ColumnName)
            End Set
        End Property
        
        Public Property EC9_Bar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_031.EC9_BarColumn), Me.dt750_031.EC9_BarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC9_BarColumn), value, Me.dt750_031.EC9_BarColumn.ColumnName)
            End Set
        End Property
        
        Public Property EC10_Bar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_031.EC10_BarColumn), Me.dt750_031.EC10_BarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC10_BarColumn), value, Me.dt750_031.EC10_BarColumn.ColumnName)
            End Set
        End Property
        
        Public Property EC11_Bar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_031.EC11_BarColumn), Me.dt750_031.EC11_BarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC11_BarColumn), value, Me.dt750_031.EC11_BarColumn.ColumnName)
            End Set
        End Property
        
        Public Property EC13_Man() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC13_ManColumn), Me.dt750_031.EC13_ManColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC13_ManColumn), value, Me.dt750_031.EC13_ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC13_Man(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC13_ManColumn), Me.dt750_031.EC13_ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC14_Man() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC14_ManColumn), Me.dt750_031.EC14_ManColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC14_ManColumn), value, Me.dt750_031.EC14_ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC14_Man(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC14_ManColumn), Me.dt750_031.EC14_ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC15_Man() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC15_ManColumn), Me.dt750_031.EC15_ManColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC15_ManColumn), value, Me.dt750_031.EC15_ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC15_Man(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC15_ManColumn), Me.dt750_031.EC15_ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC16_Man() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC16_ManColumn), Me.dt750_031.EC16_ManColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC16_ManColumn), value, Me.dt750_031.EC16_ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC16_Man(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC16_ManColumn), Me.dt750_031.EC16_ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC17_Man() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC17_ManColumn), Me.dt750_031.EC17_ManColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC17_ManColumn), value, Me.dt750_031.EC17_ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC17_Man(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC17_ManColumn), Me.dt750_031.EC17_ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC18_Man() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC18_ManColumn), Me.dt750_031.EC18_ManColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC18_ManColumn), value, Me.dt750_031.EC18_ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC18_Man(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC18_ManColumn), Me.dt750_031.EC18_ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC13_Bar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_031.EC13_BarColumn), Me.dt750_031.EC13_BarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC13_BarColumn), value, Me.dt750_031.EC13_BarColumn.ColumnName)
            End Set
        End Property
        
        Public Property EC14_Bar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_031.EC14_BarColumn), Me.dt750_031.EC14_BarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC14_BarColumn), value, Me.dt750_031.EC14_BarColumn.ColumnName)
            End Set
        End Property
        
        Public Property EC15_Bar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_031.EC15_BarColumn), Me.dt750_031.EC15_BarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC15_BarColumn), value, Me.dt750_031.EC15_BarColumn.ColumnName)
            End Set
        End Property
        
        Public Property EC16_Bar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_031.EC16_BarColumn), Me.dt750_031.EC16_BarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC16_BarColumn), value, Me.dt750_031.EC16_BarColumn.ColumnName)
            End Set
        End Property
        
        Public Property EC17_Bar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_031.EC17_BarColumn), Me.dt750_031.EC17_BarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC17_BarColumn), value, Me.dt750_031.EC17_BarColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
