Partial Public Class ds750_185
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_185Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property CodCred_011() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_185.CodCred_011Column), Me.dt750_185.CodCred_011Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.CodCred_011Column), value, Me.dt750_185.CodCred_011Column.ColumnName)
            End Set
        End Property
        
        Public Property AnnoRif_011() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_185.AnnoRif_011Column), Me.dt750_185.AnnoRif_011Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.AnnoRif_011Column), value, Me.dt750_185.AnnoRif_011Column.ColumnName)
            End Set
        End Property
        
        Public Property ImpDistr_011() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.ImpDistr_011Column), Me.dt750_185.ImpDistr_011Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.ImpDistr_011Column), value, Me.dt750_185.ImpDistr_011Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpDistr_011(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.ImpDistr_011Column), Me.dt750_185.ImpDistr_011Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Quota_011() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.Quota_011Column), Me.dt750_185.Quota_011Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.Quota_011Column), value, Me.dt750_185.Quota_011Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Quota_011(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.Quota_011Column), Me.dt750_185.Quota_011Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CodCred_012() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_185.CodCred_012Column), Me.dt750_185.CodCred_012Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.CodCred_012Column), value, Me.dt750_185.CodCred_012Column.ColumnName)
            End Set
        End Property
        
        Public Property AnnoRif_012() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_185.AnnoRif_012Column), Me.dt750_185.AnnoRif_012Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.AnnoRif_012Column), value, Me.dt750_185.AnnoRif_012Column.ColumnName)
            End Set
        End Property
        
        Public Property ImpDistr_012() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.ImpDistr_012Column), Me.dt750_185.ImpDistr_012Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.ImpDistr_012Column), value, Me.dt750_185.ImpDistr_012Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpDistr_012(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.ImpDistr_012Column), Me.dt750_185.ImpDistr_012Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Quota_012() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.Quota_012Column), Me.dt750_185.Quota_012Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.Quota_012Column), value, Me.dt750_185.Quota_012Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Quota_012(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.Quota_012Column), Me.dt750_185.Quota_012Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CodCred_013() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_185.CodCred_013Column), Me.dt750_185.CodCred_013Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.CodCred_013Column), value, Me.dt750_185.CodCred_013Column.ColumnName)
            End Set
        End Property
        
        Public Property AnnoRif_013() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_185.AnnoRif_013Column), Me.dt750_185.AnnoRif_013Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.AnnoRif_013Column), value, Me.dt750_185.AnnoRif_013Column.ColumnName)
            End Set
        End Property
        
        Public Property ImpDistr_013() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.ImpDistr_013Column), Me.dt750_185.ImpDistr_013Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.ImpDistr_013Column), value, Me.dt750_185.ImpDistr_013Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpDistr_013(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.ImpDistr_013Column), Me.dt750_185.ImpDistr_013Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Quota_013() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.Quota_013Column), Me.dt750_185.Quota_013Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.Quota_013Column), value, Me.dt750_185.Quota_013Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Quota_013(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.Quota_013Column), Me.dt750_185.Quota_013Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CodCred_014() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_185.CodCred_014Column), Me.dt750_185.CodCred_014Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.CodCred_014Column), value, Me.dt750_185.CodCred_014Column.ColumnName)
            End Set
        End Property
        
        Public Property AnnoRif_014() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_185.AnnoRif_014Column), Me.dt750_185.AnnoRif_014Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.AnnoRif_014Column), value, Me.dt750_185.AnnoRif_014Column.ColumnName)
            End Set
        End Property
        
        Public Property ImpDistr_014() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.ImpDistr_014Column), Me.dt750_185.ImpDistr_014Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.ImpDistr_014Column), value, Me.dt750_185.ImpDistr_014Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpDistr_014(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.ImpDistr_014Column), Me.dt750_185.ImpDistr_014Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Quota_014() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.Quota_014Column), Me.dt750_185.Quota_014Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.Quota_014Column), value, Me.dt750_185.Quota_014Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Quota_014(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.Quota_014Column), Me.dt750_185.Quota_014Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CodCred_015() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_185.CodCred_015Column), Me.dt750_185.CodCred_015Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.CodCred_015Column), value, Me.dt750_185.CodCred_015Column.ColumnName)
            End Set
        End Property
        
        Public Property AnnoRif_015() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_185.AnnoRif_015Column), Me.dt750_185.AnnoRif_015Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.AnnoRif_015Column), value, Me.dt750_185.AnnoRif_015Column.ColumnName)
            End Set
        End Property
        
        Public Property ImpDistr_015() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.ImpDistr_015Column), Me.dt750_185.ImpDistr_015Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.ImpDistr_015Column), value, Me.dt750_185.ImpDistr_015Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpDistr_015(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.ImpDistr_015Column), Me.dt750_185.ImpDistr_015Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Quota_015() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.Quota_015Column), Me.dt750_185.Quota_015Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.Quota_015Column), value, Me.dt750_185.Quota_015Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Quota_015(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.Quota_015Column), Me.dt750_185.Quota_015Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CodCred_016() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_185.CodCred_016Column), Me.dt750_185.CodCred_016Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.CodCred_016Column), value, Me.dt750_185.CodCred_016Column.ColumnName)
            End Set
        End Property
        
        Public Property AnnoRif_016() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_185.AnnoRif_016Column), Me.dt750_185.AnnoRif_016Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.AnnoRif_016Column), value, Me.dt750_185.AnnoRif_016Column.ColumnName)
            End Set
        End Property
        
        Public Property ImpDistr_016() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.ImpDistr_016Column), Me.dt750_185.ImpDistr_016Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.ImpDistr_016Column), value, Me.dt750_185.ImpDistr_016Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpDistr_016(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.ImpDistr_016Column), Me.dt750_185.ImpDistr_016Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Quota_016() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.Quota_016Column), Me.dt750_185.Quota_016Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.Quota_016Column), value, Me.dt750_185.Quota_016Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Quota_016(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.Quota_016Column), Me.dt750_185.Quota_016Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CodCred_017() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_185.CodCred_017Column), Me.dt750_185.CodCred_017Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.CodCred_017Column), value, Me.dt750_185.CodCred_017Column.ColumnName)
            End Set
        End Property
        
        Public Property AnnoRif_017() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_185.AnnoRif_017Column), Me.dt750_185.AnnoRif_017Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.AnnoRif_017Column), value, Me.dt750_185.AnnoRif_017Column.ColumnName)
            End Set
        End Property
        
        Public Property ImpDistr_017() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.ImpDistr_017Column), Me.dt750_185.ImpDistr_017Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.ImpDistr_017Column), value, Me.dt750_185.ImpDistr_017Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpDistr_017(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.ImpDistr_017Column), Me.dt750_185.ImpDistr_017Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Quota_017() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.Quota_017Column), Me.dt750_185.Quota_017Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.Quota_017Column), value, Me.dt750_185.Quota_017Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Quota_017(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.Quota_017Column), Me.dt750_185.Quota_017Column.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class
