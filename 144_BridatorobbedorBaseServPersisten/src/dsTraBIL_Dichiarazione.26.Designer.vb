Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_008Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property C16a() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C16aColumn), Me.dtBIL_008.C16aColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.C16aColumn), value, Me.dtBIL_008.C16aColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C16a(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C16aColumn), Me.dtBIL_008.C16aColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C16b() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C16bColumn), Me.dtBIL_008.C16bColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.C16bColumn), value, Me.dtBIL_008.C16bColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C16b(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C16bColumn), Me.dtBIL_008.C16bColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C16c() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C16cColumn), Me.dtBIL_008.C16cColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.C16cColumn), value, Me.dtBIL_008.C16cColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C16c(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C16cColumn), Me.dtBIL_008.C16cColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C16d1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C16d1Column), Me.dtBIL_008.C16d1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.C16d1Column), value, Me.dtBIL_008.C16d1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C16d1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C16d1Column), Me.dtBIL_008.C16d1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C16d2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C16d2Column), Me.dtBIL_008.C16d2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.C16d2Column), value, Me.dtBIL_008.C16d2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C16d2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C16d2Column), Me.dtBIL_008.C16d2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C16d3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C16d3Column), Me.dtBIL_008.C16d3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.C16d3Column), value, Me.dtBIL_008.C16d3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C16d3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C16d3Column), Me.dtBIL_008.C16d3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C16d4() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C16d4Column), Me.dtBIL_008.C16d4Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.C16d4Column), value, Me.dtBIL_008.C16d4Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C16d4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C16d4Column), Me.dtBIL_008.C16d4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C16d5() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C16d5Column), Me.dtBIL_008.C16d5Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.C16d5Column), value, Me.dtBIL_008.C16d5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C16d5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C16d5Column), Me.dtBIL_008.C16d5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C16d() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C16dColumn), Me.dtBIL_008.C16dColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.C16dColumn), value, Me.dtBIL_008.C16dColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C16d(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C16dColumn), Me.dtBIL_008.C16dColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C16() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C16Column), Me.dtBIL_008.C16Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.C16Column), value, Me.dtBIL_008.C16Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C16(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C16Column), Me.dtBIL_008.C16Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C171() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C171Column), Me.dtBIL_008.C171Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.C171Column), value, Me.dtBIL_008.C171Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C171(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C171Column), Me.dtBIL_008.C171Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C172() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C172Column), Me.dtBIL_008.C172Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.C172Column), value, Me.dtBIL_008.C172Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C172(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C172Column), Me.dtBIL_008.C172Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C173() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C173Column), Me.dtBIL_008.C173Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.C173Column), value, Me.dtBIL_008.C173Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C173(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C173Column), Me.dtBIL_008.C173Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C174() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C174Column), Me.dtBIL_008.C174Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.C174Column), value, Me.dtBIL_008.C174Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C174(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C174Column), Me.dtBIL_008.C174Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C175() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C175Column), Me.dtBIL_008.C175Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.C175Column), value, Me.dtBIL_008.C175Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C175(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C175Column), Me.dtBIL_008.C175Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C17() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C17Column), Me.dtBIL_008.C17Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.C17Column), value, Me.dtBIL_008.C17Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C17(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C17Column), Me.dtBIL_008.C17Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C17Bis() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C17BisColumn), Me.dtBIL_008.C17BisColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.C17BisColumn), value, Me.dtBIL_008.C17BisColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C17Bis(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C17BisColumn), Me.dtBIL_008.C17BisColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C17BisUtili() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C17BisUtiliColumn), Me.dtBIL_008.C17BisUtiliColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.C17BisUtiliColumn), value, Me.dtBIL_008.C17BisUtiliColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C17BisUtili(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C17BisUtiliColumn), Me.dtBIL_008.C17BisUtiliColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C17BisPerdite() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C17BisPerditeColumn), Me.dtBIL_008.C17BisPerditeColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.C17BisPerditeColumn), value, Me.dtBIL_008.C17BisPerditeColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C17BisPerdite(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C17BisPerditeColumn), Me.dtBIL_008.C17BisPerditeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.CColumn), Me.dtBIL_008.CColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.CColumn), value, Me.dtBIL_008.CColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.CColumn), Me.dtBIL_008.CColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D18a() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.D18aColumn), Me.dtBIL_008.D18aColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.D18aColumn), value, Me.dtBIL_008.D18aColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D18a(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.D18aColumn), Me.dtBIL_008.D18aColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D18b() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.D18bColumn), Me.dtBIL_008.D18bColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.D18bColumn), value, Me.dtBIL_008.D18bColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D18b(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.D18bColumn), Me.dtBIL_008.D18bColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D18c() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.D18cColumn), Me.dtBIL_008.D18cColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.D18cColumn), value, Me.dtBIL_008.D18cColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D18c(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.D18cColumn), Me.dtBIL_008.D18cColumn.ColumnName, bolNegative)
            End Get
        End Property
    End Class
    
End Class
