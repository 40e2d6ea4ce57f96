Option Strict Off
Option Explicit On

Partial Public Class dsAnagrafica750
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property NumUSezIIIB() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_088.NumUSezIIIBColumn), Me.dt750_088.NumUSezIIIBColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.NumUSezIIIBColumn), value, Me.dt750_088.NumUSezIIIBColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumUSezIIIC_3() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_088.NumUSezIIIC_3Column), Me.dt750_088.NumUSezIIIC_3Column.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.NumUSezIIIC_3Column), value, Me.dt750_088.NumUSezIIIC_3Column.ColumnName)
            End Set
        End Property
        
        Public Property NumUSezIIIC_4() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_088.NumUSezIIIC_4Column), Me.dt750_088.NumUSezIIIC_4Column.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.NumUSezIIIC_4Column), value, Me.dt750_088.NumUSezIIIC_4Column.ColumnName)
            End Set
        End Property
        
        Public Property NumUSezIIIC_5() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_088.NumUSezIIIC_5Column), Me.dt750_088.NumUSezIIIC_5Column.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.NumUSezIIIC_5Column), value, Me.dt750_088.NumUSezIIIC_5Column.ColumnName)
            End Set
        End Property
        
        Public Property NumV() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_088.NumVColumn), Me.dt750_088.NumVColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.NumVColumn), value, Me.dt750_088.NumVColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumVSezI() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_088.NumVSezIColumn), Me.dt750_088.NumVSezIColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.NumVSezIColumn), value, Me.dt750_088.NumVSezIColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumVSezII() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_088.NumVSezIIColumn), Me.dt750_088.NumVSezIIColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.NumVSezIIColumn), value, Me.dt750_088.NumVSezIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumW_I() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_088.NumW_IColumn), Me.dt750_088.NumW_IColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.NumW_IColumn), value, Me.dt750_088.NumW_IColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumW() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_088.NumWColumn), Me.dt750_088.NumWColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.NumWColumn), value, Me.dt750_088.NumWColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumAC() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_088.NumACColumn), Me.dt750_088.NumACColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.NumACColumn), value, Me.dt750_088.NumACColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumFC() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_088.NumFCColumn), Me.dt750_088.NumFCColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.NumFCColumn), value, Me.dt750_088.NumFCColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumOP() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_088.NumOPColumn), Me.dt750_088.NumOPColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.NumOPColumn), value, Me.dt750_088.NumOPColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumDI() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_088.NumDIColumn), Me.dt750_088.NumDIColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.NumDIColumn), value, Me.dt750_088.NumDIColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasBase() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasBaseColumn), Me.dt750_088.LasBaseColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasBaseColumn), value, Me.dt750_088.LasBaseColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasA() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasAColumn), Me.dt750_088.LasAColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasAColumn), value, Me.dt750_088.LasAColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasB() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasBColumn), Me.dt750_088.LasBColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasBColumn), value, Me.dt750_088.LasBColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasD() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasDColumn), Me.dt750_088.LasDColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasDColumn), value, Me.dt750_088.LasDColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasE() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasEColumn), Me.dt750_088.LasEColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasEColumn), value, Me.dt750_088.LasEColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasF() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasFColumn), Me.dt750_088.LasFColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasFColumn), value, Me.dt750_088.LasFColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasG() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasGColumn), Me.dt750_088.LasGColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasGColumn), value, Me.dt750_088.LasGColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasTR() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasTRColumn), Me.dt750_088.LasTRColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasTRColumn), value, Me.dt750_088.LasTRColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasH() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasHColumn), Me.dt750_088.LasHColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasHColumn), value, Me.dt750_088.LasHColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasJ() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasJColumn), Me.dt750_088.LasJColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasJColumn), value, Me.dt750_088.LasJColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasK() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasKColumn), Me.dt750_088.LasKColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasKColumn), value, Me.dt750_088.LasKColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasL() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasLColumn), Me.dt750_088.LasLColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasLColumn), value, Me.dt750_088.LasLColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasM() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasMColumn), Me.dt750_088.LasMColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasMColumn), value, Me.dt750_088.LasMColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasN() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasNColumn), Me.dt750_088.LasNColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasNColumn), value, Me.dt750_088.LasNColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasO() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasOColumn), Me.dt750_088.LasOColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasOColumn), value, Me.dt750_088.LasOColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasP() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasPColumn), Me.dt750_088.LasPColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasPColumn), value, Me.dt750_088.LasPColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasQ() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasQColumn), Me.dt750_088.LasQColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasQColumn), value, Me.dt750_088.LasQColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasS() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasSColumn), Me.dt750_088.LasSColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasSColumn), value, Me.dt750_088.LasSColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasT() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasTColumn), Me.dt750_088.LasTColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasTColumn), value, Me.dt750_088.LasTColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasU() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasUColumn), Me.dt750_088.LasUColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasUColumn), value, Me.dt750_088.LasUColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasV() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasVColumn), Me.dt750_088.LasVColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasVColumn), value, Me.dt750_088.LasVColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasW() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasWColumn), Me.dt750_088.LasWColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasWColumn), value, Me.dt750_088.LasWColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasX() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasXColumn), Me.dt750_088.LasXColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasXColumn), value, Me.dt750_088.LasXColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasDI() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasDIColumn), Me.dt750_088.LasDIColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasDIColumn), value, Me.dt750_088.LasDIColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasVO() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasVOColumn), Me.dt750_088.LasVOColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasVOColumn), value, Me.dt750_088.LasVOColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
