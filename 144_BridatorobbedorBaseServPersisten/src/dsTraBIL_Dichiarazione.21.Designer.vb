Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_006Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property PossibAII() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_006.PossibAIIColumn), Me.dtBIL_006.PossibAIIColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.PossibAIIColumn), Value, Me.dtBIL_006.PossibAIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property QuotaAII(Optional ByVal bolNegative As Boolean = False) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.QuotaAIIColumn), Me.dtBIL_006.QuotaAIIColumn.ColumnName, bolNegative)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.QuotaAIIColumn), Value, Me.dtBIL_006.QuotaAIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property RiepCopPerdAII(Optional ByVal bolNegative As Boolean = False) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdAIIColumn), Me.dtBIL_006.RiepCopPerdAIIColumn.ColumnName, bolNegative)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.RiepCopPerdAIIColumn), Value, Me.dtBIL_006.RiepCopPerdAIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property RiepCopPerdIAII(Optional ByVal bolNegative As Boolean = False) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIAIIColumn), Me.dtBIL_006.RiepCopPerdIAIIColumn.ColumnName, bolNegative)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.RiepCopPerdIAIIColumn), Value, Me.dtBIL_006.RiepCopPerdIAIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property RiepCopPerdIIAII(Optional ByVal bolNegative As Boolean = False) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIAIIColumn), Me.dtBIL_006.RiepCopPerdIIAIIColumn.ColumnName, bolNegative)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.RiepCopPerdIIAIIColumn), Value, Me.dtBIL_006.RiepCopPerdIIAIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property RiepCopPerdIIIAII(Optional ByVal bolNegative As Boolean = False) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIIAIIColumn), Me.dtBIL_006.RiepCopPerdIIIAIIColumn.ColumnName, bolNegative)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.RiepCopPerdIIIAIIColumn), Value, Me.dtBIL_006.RiepCopPerdIIIAIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property RiepAltreAII(Optional ByVal bolNegative As Boolean = False) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepAltreAIIColumn), Me.dtBIL_006.RiepAltreAIIColumn.ColumnName, bolNegative)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.RiepAltreAIIColumn), Value, Me.dtBIL_006.RiepAltreAIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property RiepAltreIAII(Optional ByVal bolNegative As Boolean = False) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIAIIColumn), Me.dtBIL_006.RiepAltreIAIIColumn.ColumnName, bolNegative)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.RiepAltreIAIIColumn), Value, Me.dtBIL_006.RiepAltreIAIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property RiepAltreIIAII(Optional ByVal bolNegative As Boolean = False) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIAIIColumn), Me.dtBIL_006.RiepAltreIIAIIColumn.ColumnName, bolNegative)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.RiepAltreIIAIIColumn), Value, Me.dtBIL_006.RiepAltreIIAIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property RiepAltreIIIAII(Optional ByVal bolNegative As Boolean = False) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIIAIIColumn), Me.dtBIL_006.RiepAltreIIIAIIColumn.ColumnName, bolNegative)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.RiepAltreIIIAIIColumn), Value, Me.dtBIL_006.RiepAltreIIIAIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property OrigineAIII() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_006.OrigineAIIIColumn), Me.dtBIL_006.OrigineAIIIColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.OrigineAIIIColumn), Value, Me.dtBIL_006.OrigineAIIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property PossibAIII() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_006.PossibAIIIColumn), Me.dtBIL_006.PossibAIIIColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.PossibAIIIColumn), Value, Me.dtBIL_006.PossibAIIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property QuotaAIII(Optional ByVal bolNegative As Boolean = False) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.QuotaAIIIColumn), Me.dtBIL_006.QuotaAIIIColumn.ColumnName, bolNegative)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.QuotaAIIIColumn), Value, Me.dtBIL_006.QuotaAIIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property RiepCopPerdAIII(Optional ByVal bolNegative As Boolean = False) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdAIIIColumn), Me.dtBIL_006.RiepCopPerdAIIIColumn.ColumnName, bolNegative)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.RiepCopPerdAIIIColumn), Value, Me.dtBIL_006.RiepCopPerdAIIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property RiepCopPerdIAIII(Optional ByVal bolNegative As Boolean = False) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIAIIIColumn), Me.dtBIL_006.RiepCopPerdIAIIIColumn.ColumnName, bolNegative)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.RiepCopPerdIAIIIColumn), Value, Me.dtBIL_006.RiepCopPerdIAIIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property RiepCopPerdIIAIII(Optional ByVal bolNegative As Boolean = False) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIAIIIColumn), Me.dtBIL_006.RiepCopPerdIIAIIIColumn.ColumnName, bolNegative)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.RiepCopPerdIIAIIIColumn), Value, Me.dtBIL_006.RiepCopPerdIIAIIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property RiepCopPerdIIIAIII(Optional ByVal bolNegative As Boolean = False) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIIAIIIColumn), Me.dtBIL_006.RiepCopPerdIIIAIIIColumn.ColumnName, bolNegative)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.RiepCopPerdIIIAIIIColumn), Value, Me.dtBIL_006.RiepCopPerdIIIAIIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property RiepAltreAIII(Optional ByVal bolNegative As Boolean = False) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepAltreAIIIColumn), Me.dtBIL_006.RiepAltreAIIIColumn.ColumnName, bolNegative)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.RiepAltreAIIIColumn), Value, Me.dtBIL_006.RiepAltreAIIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property RiepAltreIAIII(Optional ByVal bolNegative As Boolean = False) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIAIIIColumn), Me.dtBIL_006.RiepAltreIAIIIColumn.ColumnName, bolNegative)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.RiepAltreIAIIIColumn), Value, Me.dtBIL_006.RiepAltreIAIIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property RiepAltreIIAIII(Optional ByVal bolNegative As Boolean = False) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIAIIIColumn), Me.dtBIL_006.RiepAltreIIAIIIColumn.ColumnName, bolNegative)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.RiepAltreIIAIIIColumn), Value, Me.dtBIL_006.RiepAltreIIAIIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property RiepAltreIIIAIII(Optional ByVal bolNegative As Boolean = False) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIIAIIIColumn), Me.dtBIL_006.RiepAltreIIIAIIIColumn.ColumnName, bolNegative)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.RiepAltreIIIAIIIColumn), Value, Me.dtBIL_006.RiepAltreIIIAIIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property OrigineAIV() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_006.OrigineAIVColumn), Me.dtBIL_006.OrigineAIVColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.OrigineAIVColumn), Value, Me.dtBIL_006.OrigineAIVColumn.ColumnName)
            End Set
        End Property
        
        Public Property PossibAIV() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_006.PossibAIVColumn), Me.dtBIL_006.PossibAIVColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.PossibAIVColumn), Value, Me.dtBIL_006.PossibAIVColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
