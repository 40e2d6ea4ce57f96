Partial Public Class dsTraIMP_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _IMP_072Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property VarDimVal15() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal15Column), Me.dtIMP_072.VarDimVal15Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimVal15Column), value, Me.dtIMP_072.VarDimVal15Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarDimVal15(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal15Column), Me.dtIMP_072.VarDimVal15Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarDimCod16() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod16Column), Me.dtIMP_072.VarDimCod16Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimCod16Column), value, Me.dtIMP_072.VarDimCod16Column.ColumnName)
            End Set
        End Property
        
        Public Property VarDimVal16() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal16Column), Me.dtIMP_072.VarDimVal16Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimVal16Column), value, Me.dtIMP_072.VarDimVal16Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarDimVal16(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal16Column), Me.dtIMP_072.VarDimVal16Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarDimCod17() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod17Column), Me.dtIMP_072.VarDimCod17Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimCod17Column), value, Me.dtIMP_072.VarDimCod17Column.ColumnName)
            End Set
        End Property
        
        Public Property VarDimVal17() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal17Column), Me.dtIMP_072.VarDimVal17Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimVal17Column), value, Me.dtIMP_072.VarDimVal17Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarDimVal17(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal17Column), Me.dtIMP_072.VarDimVal17Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarDimCod18() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod18Column), Me.dtIMP_072.VarDimCod18Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimCod18Column), value, Me.dtIMP_072.VarDimCod18Column.ColumnName)
            End Set
        End Property
        
        Public Property VarDimVal18() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal18Column), Me.dtIMP_072.VarDimVal18Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimVal18Column), value, Me.dtIMP_072.VarDimVal18Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarDimVal18(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal18Column), Me.dtIMP_072.VarDimVal18Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarDimCod19() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod19Column), Me.dtIMP_072.VarDimCod19Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimCod19Column), value, Me.dtIMP_072.VarDimCod19Column.ColumnName)
            End Set
        End Property
        
        Public Property VarDimVal19() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal19Column), Me.dtIMP_072.VarDimVal19Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimVal19Column), value, Me.dtIMP_072.VarDimVal19Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarDimVal19(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal19Column), Me.dtIMP_072.VarDimVal19Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarDimCod20() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod20Column), Me.dtIMP_072.VarDimCod20Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimCod20Column), value, Me.dtIMP_072.VarDimCod20Column.ColumnName)
            End Set
        End Property
        
        Public Property VarDimVal20() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal20Column), Me.dtIMP_072.VarDimVal20Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimVal20Column), value, Me.dtIMP_072.VarDimVal20Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarDimVal20(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal20Column), Me.dtIMP_072.VarDimVal20Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarDimCod21() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod21Column), Me.dtIMP_072.VarDimCod21Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimCod21Column), value, Me.dtIMP_072.VarDimCod21Column.ColumnName)
            End Set
        End Property
        
        Public Property VarDimVal21() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal21Column), Me.dtIMP_072.VarDimVal21Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimVal21Column), value, Me.dtIMP_072.VarDimVal21Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarDimVal21(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal21Column), Me.dtIMP_072.VarDimVal21Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarDimCod22() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod22Column), Me.dtIMP_072.VarDimCod22Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimCod22Column), value, Me.dtIMP_072.VarDimCod22Column.ColumnName)
            End Set
        End Property
        
        Public Property VarDimVal22() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal22Column), Me.dtIMP_072.VarDimVal22Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimVal22Column), value, Me.dtIMP_072.VarDimVal22Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarDimVal22(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal22Column), Me.dtIMP_072.VarDimVal22Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarDimCod24() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod24Column), Me.dtIMP_072.VarDimCod24Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimCod24Column), value, Me.dtIMP_072.VarDimCod24Column.ColumnName)
            End Set
        End Property
        
        Public Property VarDimCod25() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod25Column), Me.dtIMP_072.VarDimCod25Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimCod25Column), value, Me.dtIMP_072.VarDimCod25Column.ColumnName)
            End Set
        End Property
        
        Public Property VarDimVal25() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal25Column), Me.dtIMP_072.VarDimVal25Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimVal25Column), value, Me.dtIMP_072.VarDimVal25Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarDimVal25(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal25Column), Me.dtIMP_072.VarDimVal25Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarDimCod27() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod27Column), Me.dtIMP_072.VarDimCod27Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimCod27Column), value, Me.dtIMP_072.VarDimCod27Column.ColumnName)
            End Set
        End Property
        
        Public Property VarDimVal27() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal27Column), Me.dtIMP_072.VarDimVal27Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimVal27Column), value, Me.dtIMP_072.VarDimVal27Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarDimVal27(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal27Column), Me.dtIMP_072.VarDimVal27Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarDimCod28() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod28Column), Me.dtIMP_072.VarDimCod28Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimCod28Column), value, Me.dtIMP_072.VarDimCod28Column.ColumnName)
            End Set
        End Property
        
        Public Property VarDimVal28() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal28Column), Me.dtIMP_072.VarDimVal28Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimVal28Column), value, Me.dtIMP_072.VarDimVal28Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarDimVal28(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal28Column), Me.dtIMP_072.VarDimVal28Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarDimCod29() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod29Column), Me.dtIMP_072.VarDimCod29Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimCod29Column), value, Me.dtIMP_072.VarDimCod29Column.ColumnName)
            End Set
        End Property
        
        Public Property VarDimVal29() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal29Column), Me.dtIMP_072.VarDimVal29Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimVal29Column), value, Me.dtIMP_072.VarDimVal29Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarDimVal29(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal29Column), Me.dtIMP_072.VarDimVal29Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarDimCod30() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod30Column), Me.dtIMP_072.VarDimCod30Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimCod30Column), value, Me.dtIMP_072.VarDimCod30Column.ColumnName)
            End Set
        End Property
        
        Public Property VarDimVal30() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal30Column), Me.dtIMP_072.VarDimVal30Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimVal30Column), value, Me.dtIMP_072.VarDimVal30Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarDimVal30(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal30Column), Me.dtIMP_072.VarDimVal30Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarDimCod31() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod31Column), Me.dtIMP_072.VarDimCod31Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimCod31Column), value, Me.dtIMP_072.VarDimCod31Column.ColumnName)
            End Set
        End Property
        
        Public Property VarDimVal31() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal31Column), Me.dtIMP_072.VarDimVal31Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimVal31Column), value, Me.dtIMP_072.VarDimVal31Column.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
