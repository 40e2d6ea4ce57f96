Imports Bridator.Framework.Base.Serv_DefBase
Partial Public Class ds750_Obbligatori
    Inherits DataSetBase
    
    Partial Public Class _750_450Row
        Inherits DataRowBase
        
        Public Property I_IAccDovRid() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.I_IAccDovRidColumn), Me.dt750_450.I_IAccDovRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me.Item(Me.dt750_450.I_IAccDovRidColumn), value, Me.dt750_450.I_IAccDovRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_IAccDovRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.I_IAccDovRidColumn), Me.dt750_450.I_IAccDovRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_IIAccDovRid() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.I_IIAccDovRidColumn), Me.dt750_450.I_IIAccDovRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me.Item(Me.dt750_450.I_IIAccDovRidColumn), value, Me.dt750_450.I_IIAccDovRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_IIAccDovRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.I_IIAccDovRidColumn), Me.dt750_450.I_IIAccDovRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_IAccDaVersRid() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.I_IAccDaVersRidColumn), Me.dt750_450.I_IAccDaVersRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me.Item(Me.dt750_450.I_IAccDaVersRidColumn), value, Me.dt750_450.I_IAccDaVersRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_IAccDaVersRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.I_IAccDaVersRidColumn), Me.dt750_450.I_IAccDaVersRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_IIAccDaVersRid() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.I_IIAccDaVersRidColumn), Me.dt750_450.I_IIAccDaVersRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me.Item(Me.dt750_450.I_IIAccDaVersRidColumn), value, Me.dt750_450.I_IIAccDaVersRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_IIAccDaVersRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.I_IIAccDaVersRidColumn), Me.dt750_450.I_IIAccDaVersRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_IAccDaVer_Vers() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_450.Q_IAccDaVer_VersColumn), Me.dt750_450.Q_IAccDaVer_VersColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_450.Q_IAccDaVer_VersColumn), value, Me.dt750_450.Q_IAccDaVer_VersColumn.ColumnName)
            End Set
        End Property
        
        Public Property Q_Ridetermina_I() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_450.Q_Ridetermina_IColumn), Me.dt750_450.Q_Ridetermina_IColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_450.Q_Ridetermina_IColumn), value, Me.dt750_450.Q_Ridetermina_IColumn.ColumnName)
            End Set
        End Property
        
        Public Property Q_Ridetermina() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_450.Q_RideterminaColumn), Me.dt750_450.Q_RideterminaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_450.Q_RideterminaColumn), value, Me.dt750_450.Q_RideterminaColumn.ColumnName)
            End Set
        End Property
        
        Public Property Q_AccRid() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.Q_AccRidColumn), Me.dt750_450.Q_AccRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me.Item(Me.dt750_450.Q_AccRidColumn), value, Me.dt750_450.Q_AccRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_AccRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.Q_AccRidColumn), Me.dt750_450.Q_AccRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_IAccDovRid() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.Q_IAccDovRidColumn), Me.dt750_450.Q_IAccDovRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me.Item(Me.dt750_450.Q_IAccDovRidColumn), value, Me.dt750_450.Q_IAccDovRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_IAccDovRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.Q_IAccDovRidColumn), Me.dt750_450.Q_IAccDovRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_IIAccDovRid() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.Q_IIAccDovRidColumn), Me.dt750_450.Q_IIAccDovRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me.Item(Me.dt750_450.Q_IIAccDovRidColumn), value, Me.dt750_450.Q_IIAccDovRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_IIAccDovRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.Q_IIAccDovRidColumn), Me.dt750_450.Q_IIAccDovRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_IAccDaVersRid() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.Q_IAccDaVersRidColumn), Me.dt750_450.Q_IAccDaVersRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me.Item(Me.dt750_450.Q_IAccDaVersRidColumn), value, Me.dt750_450.Q_IAccDaVersRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_IAccDaVersRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.Q_IAccDaVersRidColumn), Me.dt750_450.Q_IAccDaVersRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_IIAccDaVersRid() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.Q_IIAccDaVersRidColumn), Me.dt750_450.Q_IIAccDaVersRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me.Item(Me.dt750_450.Q_IIAccDaVersRidColumn), value, Me.dt750_450.Q_IIAccDaVersRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_IIAccDaVersRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.Q_IIAccDaVersRidColumn), Me.dt750_450.Q_IIAccDaVersRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W2_IAccDaVers_Vers() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_450.W2_IAccDaVers_VersColumn), Me.dt750_450.W2_IAccDaVers_VersColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_450.W2_IAccDaVers_VersColumn), value, Me.dt750_450.W2_IAccDaVers_VersColumn.ColumnName)
            End Set
        End Property
        
        Public Property W2_Ridetermina_I() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_450.W2_Ridetermina_IColumn), Me.dt750_450.W2_Ridetermina_IColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_450.W2_Ridetermina_IColumn), value, Me.dt750_450.W2_Ridetermina_IColumn.ColumnName)
            End Set
        End Property
        
        Public Property W2_Ridetermina() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_450.W2_RideterminaColumn), Me.dt750_450.W2_RideterminaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_450.W2_RideterminaColumn), value, Me.dt750_450.W2_RideterminaColumn.ColumnName)
            End Set
        End Property
        
        Public Property W2_AccRid() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.W2_AccRidColumn), Me.dt750_450.W2_AccRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me.Item(Me.dt750_450.W2_AccRidColumn), value, Me.dt750_450.W2_AccRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W2_AccRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.W2_AccRidColumn), Me.dt750_450.W2_AccRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W2_IAccDovRid() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.W2_IAccDovRidColumn), Me.dt750_450.W2_IAccDovRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me.Item(Me.dt750_450.W2_IAccDovRidColumn), value, Me.dt750_450.W2_IAccDovRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W2_IAccDovRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.W2_IAccDovRidColumn), Me.dt750_450.W2_IAccDovRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W2_IIAccDovRid() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.W2_IIAccDovRidColumn), Me.dt750_450.W2_IIAccDovRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me.Item(Me.dt750_450.W2_IIAccDovRidColumn), value, Me.dt750_450.W2_IIAccDovRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W2_IIAccDovRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.W2_IIAccDovRidColumn), Me.dt750_450.W2_IIAccDovRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W2_IAccDaVersRid() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.W2_IAccDaVersRidColumn), Me.dt750_450.W2_IAccDaVersRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me.Item(Me.dt750_450.W2_IAccDaVersRidColumn), value, Me.dt750_450.W2_IAccDaVersRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W2_IAccDaVersRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.W2_IAccDaVersRidColumn), Me.dt750_450.W2_IAccDaVersRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W2_IIAccDaVersRid() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.W2_IIAccDaVersRidColumn), Me.dt750_450.W2_IIAccDaVersRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me.Item(Me.dt750_450.W2_IIAccDaVersRidColumn), value, Me.dt750_450.W2_IIAccDaVersRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W2_IIAccDaVersRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.W2_IIAccDaVersRidColumn), Me.dt750_450.W2_IIAccDaVersRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W_IAccDaVers_Vers() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_450.W_IAccDaVers_VersColumn), Me.dt750_450.W_IAccDaVers_VersColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_450.W_IAccDaVers_VersColumn), value, Me.dt750_450.W_IAccDaVers_VersColumn.ColumnName)
            End Set
        End Property
        
        Public Property W_Ridetermina_I() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_450.W_Ridetermina_IColumn), Me.dt750_450.W_Ridetermina_IColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_450.W_Ridetermina_IColumn), value, Me.dt750_450.W_Ridetermina_IColumn.ColumnName)
            End Set
        End Property
        
        Public Property W_Ridetermina() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_450.W_RideterminaColumn), Me.dt750_450.W_RideterminaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_450.W_RideterminaColumn), value, Me.dt750_450.W_RideterminaColumn.ColumnName)
            End Set
        End Property
        
        Public Property W_AccRid() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.W_AccRidColumn), Me.dt750_450.W_AccRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me.Item(Me.dt750_450.W_AccRidColumn), value, Me.dt750_450.W_AccRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W_AccRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.W_AccRidColumn), Me.dt750_450.W_AccRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W_IAccDovRid() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.W_IAccDovRidColumn), Me.dt750_450.W_IAccDovRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me.Item(Me.dt750_450.W_IAccDovRidColumn), value, Me.dt750_450.W_IAccDovRidColumn.ColumnName)
            End Set
        End Property
    End Class
    
End Class
