Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property Erro_N40() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N40Column), Me.dtBIL_088.Erro_N40Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N40Column), value, Me.dtBIL_088.Erro_N40Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N41() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N41Column), Me.dtBIL_088.Erro_N41Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N41Column), value, Me.dtBIL_088.Erro_N41Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N42() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N42Column), Me.dtBIL_088.Erro_N42Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N42Column), value, Me.dtBIL_088.Erro_N42Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N43() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N43Column), Me.dtBIL_088.Erro_N43Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N43Column), value, Me.dtBIL_088.Erro_N43Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N44() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N44Column), Me.dtBIL_088.Erro_N44Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N44Column), value, Me.dtBIL_088.Erro_N44Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N45() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N45Column), Me.dtBIL_088.Erro_N45Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N45Column), value, Me.dtBIL_088.Erro_N45Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N46() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N46Column), Me.dtBIL_088.Erro_N46Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N46Column), value, Me.dtBIL_088.Erro_N46Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N47() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N47Column), Me.dtBIL_088.Erro_N47Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N47Column), value, Me.dtBIL_088.Erro_N47Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N50() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N50Column), Me.dtBIL_088.Erro_N50Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N50Column), value, Me.dtBIL_088.Erro_N50Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N51() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N51Column), Me.dtBIL_088.Erro_N51Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N51Column), value, Me.dtBIL_088.Erro_N51Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N52() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N52Column), Me.dtBIL_088.Erro_N52Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N52Column), value, Me.dtBIL_088.Erro_N52Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N53() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N53Column), Me.dtBIL_088.Erro_N53Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N53Column), value, Me.dtBIL_088.Erro_N53Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N54() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N54Column), Me.dtBIL_088.Erro_N54Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N54Column), value, Me.dtBIL_088.Erro_N54Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N55() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N55Column), Me.dtBIL_088.Erro_N55Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N55Column), value, Me.dtBIL_088.Erro_N55Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N57() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N57Column), Me.dtBIL_088.Erro_N57Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N57Column), value, Me.dtBIL_088.Erro_N57Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N58() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N58Column), Me.dtBIL_088.Erro_N58Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N58Column), value, Me.dtBIL_088.Erro_N58Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N61() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N61Column), Me.dtBIL_088.Erro_N61Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N61Column), value, Me.dtBIL_088.Erro_N61Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N64() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N64Column), Me.dtBIL_088.Erro_N64Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N64Column), value, Me.dtBIL_088.Erro_N64Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N66() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N66Column), Me.dtBIL_088.Erro_N66Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N66Column), value, Me.dtBIL_088.Erro_N66Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N62() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N62Column), Me.dtBIL_088.Erro_N62Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N62Column), value, Me.dtBIL_088.Erro_N62Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N63() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N63Column), Me.dtBIL_088.Erro_N63Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N63Column), value, Me.dtBIL_088.Erro_N63Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N67() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N67Column), Me.dtBIL_088.Erro_N67Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N67Column), value, Me.dtBIL_088.Erro_N67Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N70() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N70Column), Me.dtBIL_088.Erro_N70Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N70Column), value, Me.dtBIL_088.Erro_N70Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N72() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N72Column), Me.dtBIL_088.Erro_N72Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N72Column), value, Me.dtBIL_088.Erro_N72Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N73() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N73Column), Me.dtBIL_088.Erro_N73Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N73Column), value, Me.dtBIL_088.Erro_N73Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N84() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N84Column), Me.dtBIL_088.Erro_N84Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N84Column), value, Me.dtBIL_088.Erro_N84Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N74() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N74Column), Me.dtBIL_088.Erro_N74Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N74Column), value, Me.dtBIL_088.Erro_N74Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N75() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N75Column), Me.dtBIL_088.Erro_N75Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N75Column), value, Me.dtBIL_088.Erro_N75Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N76() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N76Column), Me.dtBIL_088.Erro_N76Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N76Column), value, Me.dtBIL_088.Erro_N76Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N77() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N77Column), Me.dtBIL_088.Erro_N77Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N77Column), value, Me.dtBIL_088.Erro_N77Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N78() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N78Column), Me.dtBIL_088.Erro_N78Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N78Column), value, Me.dtBIL_088.Erro_N78Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N68() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N68Column), Me.dtBIL_088.Erro_N68Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N68Column), value, Me.dtBIL_088.Erro_N68Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N79() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N79Column), Me.dtBIL_088.Erro_N79Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N79Column), value, Me.dtBIL_088.Erro_N79Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N97() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N97Column), Me.dtBIL_088.Erro_N97Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N97Column), value, Me.dtBIL_088.Erro_N97Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N80() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N80Column), Me.dtBIL_088.Erro_N80Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N80Column), value, Me.dtBIL_088.Erro_N80Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N81() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N81Column), Me.dtBIL_088.Erro_N81Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N81Column), value, Me.dtBIL_088.Erro_N81Column.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
