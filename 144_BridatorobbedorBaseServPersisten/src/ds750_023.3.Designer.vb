Option Strict Off
Option Explicit On

Partial Public Class ds750_023
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_023Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property Q112ValIscr() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q112ValIscrColumn), Me.dt750_023.Q112ValIscrColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q112ValIscrColumn), value, Me.dt750_023.Q112ValIscrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q112ValIscr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q112ValIscrColumn), Me.dt750_023.Q112ValIscrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q112Imp() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q112ImpColumn), Me.dt750_023.Q112ImpColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q112ImpColumn), value, Me.dt750_023.Q112ImpColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q112Imp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q112ImpColumn), Me.dt750_023.Q112ImpColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q112ImpDaVers() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q112ImpDaVersColumn), Me.dt750_023.Q112ImpDaVersColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q112ImpDaVersColumn), value, Me.dt750_023.Q112ImpDaVersColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q112ImpDaVers(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q112ImpDaVersColumn), Me.dt750_023.Q112ImpDaVersColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q112IRataDaVers() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_023.Q112IRataDaVersColumn), Me.dt750_023.Q112IRataDaVersColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q112IRataDaVersColumn), value, Me.dt750_023.Q112IRataDaVersColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q112IRataDaVers(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_023.Q112IRataDaVersColumn), Me.dt750_023.Q112IRataDaVersColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q112IIRataDaVers() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_023.Q112IIRataDaVersColumn), Me.dt750_023.Q112IIRataDaVersColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q112IIRataDaVersColumn), value, Me.dt750_023.Q112IIRataDaVersColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q112IIRataDaVers(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_023.Q112IIRataDaVersColumn), Me.dt750_023.Q112IIRataDaVersColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Sys_NumArc() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_023.Sys_NumArcColumn), Me.dt750_023.Sys_NumArcColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Sys_NumArcColumn), value, Me.dt750_023.Sys_NumArcColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_Identity() As Integer
            Get
                Return Me.GetFieldInt(Me(Me.dt750_023.Sys_IdentityColumn), Me.dt750_023.Sys_IdentityColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Sys_IdentityColumn), value, Me.dt750_023.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_NumDic() As Integer
            Get
                Return Me.GetFieldInt(Me(Me.dt750_023.Sys_NumDicColumn), Me.dt750_023.Sys_NumDicColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Sys_NumDicColumn), value, Me.dt750_023.Sys_NumDicColumn.ColumnName)
            End Set
        End Property
    End Class
    
End Class
