Option Explicit On
Option Strict On

Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class ds750_185
    Inherits DataSetBase

    Partial Public Class _750_185Row
        Inherits DataRowBase

        Private dt750_185 As _750_185DataTable

        Public Property CodCred_004 As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_185.CodCred_004Column), Me.dt750_185.CodCred_004Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_185.CodCred_004Column), value, Me.dt750_185.CodCred_004Column.ColumnName)
            End Set
        End Property

        Public Property AnnoRif_004 As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_185.AnnoRif_004Column), Me.dt750_185.AnnoRif_004Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_185.AnnoRif_004Column), value, Me.dt750_185.AnnoRif_004Column.ColumnName)
            End Set
        End Property

        Public Property ImpDistr_004 As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.ImpDistr_004Column), Me.dt750_185.ImpDistr_004Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dt750_185.ImpDistr_004Column), value, Me.dt750_185.ImpDistr_004Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpDistr_004(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.ImpDistr_004Column), Me.dt750_185.ImpDistr_004Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Quota_004 As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.Quota_004Column), Me.dt750_185.Quota_004Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dt750_185.Quota_004Column), value, Me.dt750_185.Quota_004Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Quota_004(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.Quota_004Column), Me.dt750_185.Quota_004Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CodCred_005 As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_185.CodCred_005Column), Me.dt750_185.CodCred_005Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_185.CodCred_005Column), value, Me.dt750_185.CodCred_005Column.ColumnName)
            End Set
        End Property

        Public Property AnnoRif_005 As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_185.AnnoRif_005Column), Me.dt750_185.AnnoRif_005Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_185.AnnoRif_005Column), value, Me.dt750_185.AnnoRif_005Column.ColumnName)
            End Set
        End Property

        Public Property ImpDistr_005 As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.ImpDistr_005Column), Me.dt750_185.ImpDistr_005Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dt750_185.ImpDistr_005Column), value, Me.dt750_185.ImpDistr_005Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpDistr_005(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.ImpDistr_005Column), Me.dt750_185.ImpDistr_005Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Quota_005 As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.Quota_005Column), Me.dt750_185.Quota_005Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dt750_185.Quota_005Column), value, Me.dt750_185.Quota_005Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Quota_005(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.Quota_005Column), Me.dt750_185.Quota_005Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CodCred_006 As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_185.CodCred_006Column), Me.dt750_185.CodCred_006Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_185.CodCred_006Column), value, Me.dt750_185.CodCred_006Column.ColumnName)
            End Set
        End Property

        Public Property AnnoRif_006 As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_185.AnnoRif_006Column), Me.dt750_185.AnnoRif_006Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_185.AnnoRif_006Column), value, Me.dt750_185.AnnoRif_006Column.ColumnName)
            End Set
        End Property

        Public Property ImpDistr_006 As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.ImpDistr_006Column), Me.dt750_185.ImpDistr_006Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dt750_185.ImpDistr_006Column), value, Me.dt750_185.ImpDistr_006Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpDistr_006(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.ImpDistr_006Column), Me.dt750_185.ImpDistr_006Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Quota_006 As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.Quota_006Column), Me.dt750_185.Quota_006Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dt750_185.Quota_006Column), value, Me.dt750_185.Quota_006Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Quota_006(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.Quota_006Column), Me.dt750_185.Quota_006Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CodCred_007 As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_185.CodCred_007Column), Me.dt750_185.CodCred_007Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_185.CodCred_007Column), value, Me.dt750_185.CodCred_007Column.ColumnName)
            End Set
        End Property

        Public Property AnnoRif_007 As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_185.AnnoRif_007Column), Me.dt750_185.AnnoRif_007Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_185.AnnoRif_007Column), value, Me.dt750_185.AnnoRif_007Column.ColumnName)
            End Set
        End Property

        Public Property ImpDistr_007 As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.ImpDistr_007Column), Me.dt750_185.ImpDistr_007Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dt750_185.ImpDistr_007Column), value, Me.dt750_185.ImpDistr_007Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpDistr_007(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.ImpDistr_007Column), Me.dt750_185.ImpDistr_007Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Quota_007 As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.Quota_007Column), Me.dt750_185.Quota_007Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dt750_185.Quota_007Column), value, Me.dt750_185.Quota_007Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Quota_007(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.Quota_007Column), Me.dt750_185.Quota_007Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CodCred_008 As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_185.CodCred_008Column), Me.dt750_185.CodCred_008Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_185.CodCred_008Column), value, Me.dt750_185.CodCred_008Column.ColumnName)
            End Set
        End Property

        Public Property AnnoRif_008 As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_185.AnnoRif_008Column), Me.dt750_185.AnnoRif_008Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_185.AnnoRif_008Column), value, Me.dt750_185.AnnoRif_008Column.ColumnName)
            End Set
        End Property

        Public Property ImpDistr_008 As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.ImpDistr_008Column), Me.dt750_185.ImpDistr_008Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dt750_185.ImpDistr_008Column), value, Me.dt750_185.ImpDistr_008Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpDistr_008(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.ImpDistr_008Column), Me.dt750_185.ImpDistr_008Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Quota_008 As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.Quota_008Column), Me.dt750_185.Quota_008Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dt750_185.Quota_008Column), value, Me.dt750_185.Quota_008Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Quota_008(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.Quota_008Column), Me.dt750_185.Quota_008Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CodCred_009 As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_185.CodCred_009Column), Me.dt750_185.CodCred_009Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_185.CodCred_009Column), value, Me.dt750_185.CodCred_009Column.ColumnName)
            End Set
        End Property

        Public Property AnnoRif_009 As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_185.AnnoRif_009Column), Me.dt750_185.AnnoRif_009Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_185.AnnoRif_009Column), value, Me.dt750_185.AnnoRif_009Column.ColumnName)
            End Set
        End Property

        Public Property ImpDistr_009 As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.ImpDistr_009Column), Me.dt750_185.ImpDistr_009Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dt750_185.ImpDistr_009Column), value, Me.dt750_185.ImpDistr_009Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpDistr_009(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.ImpDistr_009Column), Me.dt750_185.ImpDistr_009Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Quota_009 As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.Quota_009Column), Me.dt750_185.Quota_009Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dt750_185.Quota_009Column), value, Me.dt750_185.Quota_009Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Quota_009(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.Quota_009Column), Me.dt750_185.Quota_009Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CodCred_010 As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_185.CodCred_010Column), Me.dt750_185.CodCred_010Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_185.CodCred_010Column), value, Me.dt750_185.CodCred_010Column.ColumnName)
            End Set
        End Property

        Public Property AnnoRif_010 As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_185.AnnoRif_010Column), Me.dt750_185.AnnoRif_010Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_185.AnnoRif_010Column), value, Me.dt750_185.AnnoRif_010Column.ColumnName)
            End Set
        End Property

        Public Property ImpDistr_010 As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.ImpDistr_010Column), Me.dt750_185.ImpDistr_010Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dt750_185.ImpDistr_010Column), value, Me.dt750_185.ImpDistr_010Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpDistr_010(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.ImpDistr_010Column), Me.dt750_185.ImpDistr_010Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Quota_010 As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.Quota_010Column), Me.dt750_185.Quota_010Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dt750_185.Quota_010Column), value, Me.dt750_185.Quota_010Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Quota_010(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.Quota_010Column), Me.dt750_185.Quota_010Column.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
