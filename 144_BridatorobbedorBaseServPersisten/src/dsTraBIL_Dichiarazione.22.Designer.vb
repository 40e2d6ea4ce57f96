Option Strict Off
Option Explicit On

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_006Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property RiepCopPerdIIIAVII() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIIAVIIColumn), Me.dtBIL_006.RiepCopPerdIIIAVIIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.RiepCopPerdIIIAVIIColumn), Value, Me.dtBIL_006.RiepCopPerdIIIAVIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepCopPerdIIIAVII(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIIAVIIColumn), Me.dtBIL_006.RiepCopPerdIIIAVIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiepAltreAVII() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreAVIIColumn), Me.dtBIL_006.RiepAltreAVIIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.RiepAltreAVIIColumn), Value, Me.dtBIL_006.RiepAltreAVIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepAltreAVII(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreAVIIColumn), Me.dtBIL_006.RiepAltreAVIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiepAltreIAVII() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIAVIIColumn), Me.dtBIL_006.RiepAltreIAVIIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.RiepAltreIAVIIColumn), Value, Me.dtBIL_006.RiepAltreIAVIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepAltreIAVII(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIAVIIColumn), Me.dtBIL_006.RiepAltreIAVIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiepAltreIIAVII() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIAVIIColumn), Me.dtBIL_006.RiepAltreIIAVIIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.RiepAltreIIAVIIColumn), Value, Me.dtBIL_006.RiepAltreIIAVIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepAltreIIAVII(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIAVIIColumn), Me.dtBIL_006.RiepAltreIIAVIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiepAltreIIIAVII() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIIAVIIColumn), Me.dtBIL_006.RiepAltreIIIAVIIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.RiepAltreIIIAVIIColumn), Value, Me.dtBIL_006.RiepAltreIIIAVIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepAltreIIIAVII(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIIAVIIColumn), Me.dtBIL_006.RiepAltreIIIAVIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImportoAVIII() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.ImportoAVIIIColumn), Me.dtBIL_006.ImportoAVIIIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.ImportoAVIIIColumn), Value, Me.dtBIL_006.ImportoAVIIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImportoAVIII(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.ImportoAVIIIColumn), Me.dtBIL_006.ImportoAVIIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property OrigineAVIII() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_006.OrigineAVIIIColumn), Me.dtBIL_006.OrigineAVIIIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_006.OrigineAVIIIColumn), Value, Me.dtBIL_006.OrigineAVIIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property PossibAVIII() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_006.PossibAVIIIColumn), Me.dtBIL_006.PossibAVIIIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_006.PossibAVIIIColumn), Value, Me.dtBIL_006.PossibAVIIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property QuotaAVIII() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.QuotaAVIIIColumn), Me.dtBIL_006.QuotaAVIIIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.QuotaAVIIIColumn), Value, Me.dtBIL_006.QuotaAVIIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaAVIII(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.QuotaAVIIIColumn), Me.dtBIL_006.QuotaAVIIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiepCopPerdAVIII() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdAVIIIColumn), Me.dtBIL_006.RiepCopPerdAVIIIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.RiepCopPerdAVIIIColumn), Value, Me.dtBIL_006.RiepCopPerdAVIIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepCopPerdAVIII(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdAVIIIColumn), Me.dtBIL_006.RiepCopPerdAVIIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiepCopPerdIAVIII() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIAVIIIColumn), Me.dtBIL_006.RiepCopPerdIAVIIIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.RiepCopPerdIAVIIIColumn), Value, Me.dtBIL_006.RiepCopPerdIAVIIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepCopPerdIAVIII(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIAVIIIColumn), Me.dtBIL_006.RiepCopPerdIAVIIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiepCopPerdIIAVIII() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIAVIIIColumn), Me.dtBIL_006.RiepCopPerdIIAVIIIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.RiepCopPerdIIAVIIIColumn), Value, Me.dtBIL_006.RiepCopPerdIIAVIIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepCopPerdIIAVIII(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIAVIIIColumn), Me.dtBIL_006.RiepCopPerdIIAVIIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiepCopPerdIIIAVIII() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIIAVIIIColumn), Me.dtBIL_006.RiepCopPerdIIIAVIIIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.RiepCopPerdIIIAVIIIColumn), Value, Me.dtBIL_006.RiepCopPerdIIIAVIIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepCopPerdIIIAVIII(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIIAVIIIColumn), Me.dtBIL_006.RiepCopPerdIIIAVIIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiepAltreAVIII() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreAVIIIColumn), Me.dtBIL_006.RiepAltreAVIIIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.RiepAltreAVIIIColumn), Value, Me.dtBIL_006.RiepAltreAVIIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepAltreAVIII(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreAVIIIColumn), Me.dtBIL_006.RiepAltreAVIIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiepAltreIAVIII() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIAVIIIColumn), Me.dtBIL_006.RiepAltreIAVIIIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.RiepAltreIAVIIIColumn), Value, Me.dtBIL_006.RiepAltreIAVIIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepAltreIAVIII(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIAVIIIColumn), Me.dtBIL_006.RiepAltreIAVIIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiepAltreIIAVIII() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIAVIIIColumn), Me.dtBIL_006.RiepAltreIIAVIIIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.RiepAltreIIAVIIIColumn), Value, Me.dtBIL_006.RiepAltreIIAVIIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepAltreIIAVIII(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIAVIIIColumn), Me.dtBIL_006.RiepAltreIIAVIIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiepAltreIIIAVIII() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIIAVIIIColumn), Me.dtBIL_006.RiepAltreIIIAVIIIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.RiepAltreIIIAVIIIColumn), Value, Me.dtBIL_006.RiepAltreIIIAVIIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepAltreIIIAVIII(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIIAVIIIColumn), Me.dtBIL_006.RiepAltreIIIAVIIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property OrigineAX() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_006.OrigineAXColumn), Me.dtBIL_006.OrigineAXColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_006.OrigineAXColumn), Value, Me.dtBIL_006.OrigineAXColumn.ColumnName)
            End Set
        End Property
        
        Public Property PossibAX() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_006.PossibAXColumn), Me.dtBIL_006.PossibAXColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_006.PossibAXColumn), Value, Me.dtBIL_006.PossibAXColumn.ColumnName)
            End Set
        End Property
        
        Public Property QuotaAX() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.QuotaAXColumn), Me.dtBIL_006.QuotaAXColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.QuotaAXColumn), Value, Me.dtBIL_006.QuotaAXColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaAX(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.QuotaAXColumn), Me.dtBIL_006.QuotaAXColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiepCopPerdAX() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdAXColumn), Me.dtBIL_006.RiepCopPerdAXColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.RiepCopPerdAXColumn), Value, Me.dtBIL_006.RiepCopPerdAXColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepCopPerdAX(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdAXColumn), Me.dtBIL_006.RiepCopPerdAXColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiepCopPerdIAX() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIAXColumn), Me.dtBIL_006.RiepCopPerdIAXColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.RiepCopPerdIAXColumn), Value, Me.dtBIL_006.RiepCopPerdIAXColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepCopPerdIAX(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIAXColumn), Me.dtBIL_006.RiepCopPerdIAXColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiepCopPerdIIAX() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIAXColumn), Me.dtBIL_006.RiepCopPerdIIAXColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.RiepCopPerdIIAXColumn), Value, Me.dtBIL_006.RiepCopPerdIIAXColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
