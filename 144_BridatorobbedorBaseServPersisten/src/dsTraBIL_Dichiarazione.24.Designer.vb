Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase
    
    Partial Public Class _BIL_006Row
        Inherits DataRowBase
        
        Public Property EditCampiB() As String
            Get
                Return Me.GetFieldString(MyBase.Item(Me.dtBIL_006.EditCampiBColumn), Me.dtBIL_006.EditCampiBColumn.ColumnName)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dtBIL_006.EditCampiBColumn), value, Me.dtBIL_006.EditCampiBColumn.ColumnName)
            End Set
        End Property
        
        Public Property EditCampiC() As String
            Get
                Return Me.GetFieldString(MyBase.Item(Me.dtBIL_006.EditCampiCColumn), Me.dtBIL_006.EditCampiCColumn.ColumnName)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dtBIL_006.EditCampiCColumn), value, Me.dtBIL_006.EditCampiCColumn.ColumnName)
            End Set
        End Property
        
        Public Property EditCampiDebAss() As String
            Get
                Return Me.GetFieldString(MyBase.Item(Me.dtBIL_006.EditCampiDebAssColumn), Me.dtBIL_006.EditCampiDebAssColumn.ColumnName)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dtBIL_006.EditCampiDebAssColumn), value, Me.dtBIL_006.EditCampiDebAssColumn.ColumnName)
            End Set
        End Property
        
        Public Property ProvenienzaPN() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_006.ProvenienzaPNColumn), Me.dtBIL_006.ProvenienzaPNColumn.ColumnName)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dtBIL_006.ProvenienzaPNColumn), value, Me.dtBIL_006.ProvenienzaPNColumn.ColumnName)
            End Set
        End Property
        
        Public Property ProvenienzaPNAVII() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_006.ProvenienzaPNAVIIColumn), Me.dtBIL_006.ProvenienzaPNAVIIColumn.ColumnName)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dtBIL_006.ProvenienzaPNAVIIColumn), value, Me.dtBIL_006.ProvenienzaPNAVIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property ProvenienzaB() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_006.ProvenienzaBColumn), Me.dtBIL_006.ProvenienzaBColumn.ColumnName)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dtBIL_006.ProvenienzaBColumn), value, Me.dtBIL_006.ProvenienzaBColumn.ColumnName)
            End Set
        End Property
        
        Public Property ProvenienzaC() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_006.ProvenienzaCColumn), Me.dtBIL_006.ProvenienzaCColumn.ColumnName)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dtBIL_006.ProvenienzaCColumn), value, Me.dtBIL_006.ProvenienzaCColumn.ColumnName)
            End Set
        End Property
        
        Public Property ProvenienzaDebAss() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_006.ProvenienzaDebAssColumn), Me.dtBIL_006.ProvenienzaDebAssColumn.ColumnName)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dtBIL_006.ProvenienzaDebAssColumn), value, Me.dtBIL_006.ProvenienzaDebAssColumn.ColumnName)
            End Set
        End Property
        
        Public Property Q_CapSoc() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_CapSocColumn), Me.dtBIL_006.Q_CapSocColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dtBIL_006.Q_CapSocColumn), value, Me.dtBIL_006.Q_CapSocColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_CapSoc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_CapSocColumn), Me.dtBIL_006.Q_CapSocColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_Riserve() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_RiserveColumn), Me.dtBIL_006.Q_RiserveColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dtBIL_006.Q_RiserveColumn), value, Me.dtBIL_006.Q_RiserveColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_Riserve(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_RiserveColumn), Me.dtBIL_006.Q_RiserveColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_RisCons() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_RisConsColumn), Me.dtBIL_006.Q_RisConsColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dtBIL_006.Q_RisConsColumn), value, Me.dtBIL_006.Q_RisConsColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_RisCons(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_RisConsColumn), Me.dtBIL_006.Q_RisConsColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_DiffConv() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_DiffConvColumn), Me.dtBIL_006.Q_DiffConvColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dtBIL_006.Q_DiffConvColumn), value, Me.dtBIL_006.Q_DiffConvColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_DiffConv(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_DiffConvColumn), Me.dtBIL_006.Q_DiffConvColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_UtPerd() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_UtPerdColumn), Me.dtBIL_006.Q_UtPerdColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dtBIL_006.Q_UtPerdColumn), value, Me.dtBIL_006.Q_UtPerdColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_UtPerd(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_UtPerdColumn), Me.dtBIL_006.Q_UtPerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_UtPerdEs() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_UtPerdEsColumn), Me.dtBIL_006.Q_UtPerdEsColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dtBIL_006.Q_UtPerdEsColumn), value, Me.dtBIL_006.Q_UtPerdEsColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_UtPerdEs(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_UtPerdEsColumn), Me.dtBIL_006.Q_UtPerdEsColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Blocca166() As String
            Get
                Return Me.GetFieldString(MyBase.Item(Me.dtBIL_006.Blocca166Column), Me.dtBIL_006.Blocca166Column.ColumnName)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dtBIL_006.Blocca166Column), value, Me.dtBIL_006.Blocca166Column.ColumnName)
            End Set
        End Property
        
        Public Property _BIL_001RowParent() As _BIL_001Row
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("BIL_001BIL_006")),_BIL_001Row)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("BIL_001BIL_006"))
            End Set
        End Property
        
    End Class
    
End Class
