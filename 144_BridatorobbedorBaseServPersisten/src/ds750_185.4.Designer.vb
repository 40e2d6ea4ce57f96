Option Explicit On
Option Strict On

Partial Public Class ds750_185
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_185Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Public Property CodCred_018 As String
            Get
                Return GetFieldString(Me(Me.dt750_185.CodCred_018Column), Me.dt750_185.CodCred_018Column.ColumnName)
            End Get
            Set(Value As String)
                SetField(Me(Me.dt750_185.CodCred_018Column), Value, Me.dt750_185.CodCred_018Column.ColumnName)
            End Set
        End Property

        Public Property AnnoRif_018 As String
            Get
                Return GetFieldString(Me(Me.dt750_185.AnnoRif_018Column), Me.dt750_185.AnnoRif_018Column.ColumnName)
            End Get
            Set(Value As String)
                SetField(Me(Me.dt750_185.AnnoRif_018Column), Value, Me.dt750_185.AnnoRif_018Column.ColumnName)
            End Set
        End Property

        Public Property ImpDistr_018 As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpDistr_018Column), Me.dt750_185.ImpDistr_018Column.ColumnName, False)
            End Get
            Set(Value As Long)
                SetField(Me(Me.dt750_185.ImpDistr_018Column), Value, Me.dt750_185.ImpDistr_018Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpDistr_018(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpDistr_018Column), Me.dt750_185.ImpDistr_018Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Quota_018 As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.Quota_018Column), Me.dt750_185.Quota_018Column.ColumnName, False)
            End Get
            Set(Value As Long)
                SetField(Me(Me.dt750_185.Quota_018Column), Value, Me.dt750_185.Quota_018Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Quota_018(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.Quota_018Column), Me.dt750_185.Quota_018Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CodCred_019 As String
            Get
                Return GetFieldString(Me(Me.dt750_185.CodCred_019Column), Me.dt750_185.CodCred_019Column.ColumnName)
            End Get
            Set(Value As String)
                SetField(Me(Me.dt750_185.CodCred_019Column), Value, Me.dt750_185.CodCred_019Column.ColumnName)
            End Set
        End Property

        Public Property AnnoRif_019 As String
            Get
                Return GetFieldString(Me(Me.dt750_185.AnnoRif_019Column), Me.dt750_185.AnnoRif_019Column.ColumnName)
            End Get
            Set(Value As String)
                SetField(Me(Me.dt750_185.AnnoRif_019Column), Value, Me.dt750_185.AnnoRif_019Column.ColumnName)
            End Set
        End Property

        Public Property ImpDistr_019 As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpDistr_019Column), Me.dt750_185.ImpDistr_019Column.ColumnName, False)
            End Get
            Set(Value As Long)
                SetField(Me(Me.dt750_185.ImpDistr_019Column), Value, Me.dt750_185.ImpDistr_019Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpDistr_019(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpDistr_019Column), Me.dt750_185.ImpDistr_019Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Quota_019 As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.Quota_019Column), Me.dt750_185.Quota_019Column.ColumnName, False)
            End Get
            Set(Value As Long)
                SetField(Me(Me.dt750_185.Quota_019Column), Value, Me.dt750_185.Quota_019Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Quota_019(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.Quota_019Column), Me.dt750_185.Quota_019Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpN16Somme As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN16SommeColumn), Me.dt750_185.ImpN16SommeColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                SetField(Me(Me.dt750_185.ImpN16SommeColumn), Value, Me.dt750_185.ImpN16SommeColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN16Somme(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN16SommeColumn), Me.dt750_185.ImpN16SommeColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpN16Contr As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN16ContrColumn), Me.dt750_185.ImpN16ContrColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                SetField(Me(Me.dt750_185.ImpN16ContrColumn), Value, Me.dt750_185.ImpN16ContrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN16Contr(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN16ContrColumn), Me.dt750_185.ImpN16ContrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpN16Inden As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN16IndenColumn), Me.dt750_185.ImpN16IndenColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                SetField(Me(Me.dt750_185.ImpN16IndenColumn), Value, Me.dt750_185.ImpN16IndenColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN16Inden(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN16IndenColumn), Me.dt750_185.ImpN16IndenColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpN16Enasarco As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN16EnasarcoColumn), Me.dt750_185.ImpN16EnasarcoColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                SetField(Me(Me.dt750_185.ImpN16EnasarcoColumn), Value, Me.dt750_185.ImpN16EnasarcoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN16Enasarco(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN16EnasarcoColumn), Me.dt750_185.ImpN16EnasarcoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpN19c2 As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN19c2Column), Me.dt750_185.ImpN19c2Column.ColumnName, False)
            End Get
            Set(Value As Long)
                SetField(Me(Me.dt750_185.ImpN19c2Column), Value, Me.dt750_185.ImpN19c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN19c2(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN19c2Column), Me.dt750_185.ImpN19c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpN16c1 As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN16c1Column), Me.dt750_185.ImpN16c1Column.ColumnName, False)
            End Get
            Set(Value As Long)
                SetField(Me(Me.dt750_185.ImpN16c1Column), Value, Me.dt750_185.ImpN16c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN16c1(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN16c1Column), Me.dt750_185.ImpN16c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpN17MutuiAgr As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN17MutuiAgrColumn), Me.dt750_185.ImpN17MutuiAgrColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                SetField(Me(Me.dt750_185.ImpN17MutuiAgrColumn), Value, Me.dt750_185.ImpN17MutuiAgrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17MutuiAgr(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN17MutuiAgrColumn), Me.dt750_185.ImpN17MutuiAgrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpN17MutuiImm As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN17MutuiImmColumn), Me.dt750_185.ImpN17MutuiImmColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                SetField(Me(Me.dt750_185.ImpN17MutuiImmColumn), Value, Me.dt750_185.ImpN17MutuiImmColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17MutuiImm(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN17MutuiImmColumn), Me.dt750_185.ImpN17MutuiImmColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpN17MutuiMan As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN17MutuiManColumn), Me.dt750_185.ImpN17MutuiManColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                SetField(Me(Me.dt750_185.ImpN17MutuiManColumn), Value, Me.dt750_185.ImpN17MutuiManColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17MutuiMan(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN17MutuiManColumn), Me.dt750_185.ImpN17MutuiManColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpN17ErogCalamStr As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN17ErogCalamStrColumn), Me.dt750_185.ImpN17ErogCalamStrColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                SetField(Me(Me.dt750_185.ImpN17ErogCalamStrColumn), Value, Me.dt750_185.ImpN17ErogCalamStrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17ErogCalamStr(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN17ErogCalamStrColumn), Me.dt750_185.ImpN17ErogCalamStrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpN17Spese As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN17SpeseColumn), Me.dt750_185.ImpN17SpeseColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                SetField(Me(Me.dt750_185.ImpN17SpeseColumn), Value, Me.dt750_185.ImpN17SpeseColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17Spese(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN17SpeseColumn), Me.dt750_185.ImpN17SpeseColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpN17ErogStudio As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN17ErogStudioColumn), Me.dt750_185.ImpN17ErogStudioColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                SetField(Me(Me.dt750_185.ImpN17ErogStudioColumn), Value, Me.dt750_185.ImpN17ErogStudioColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17ErogStudio(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN17ErogStudioColumn), Me.dt750_185.ImpN17ErogStudioColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpN17ErogSpett As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN17ErogSpettColumn), Me.dt750_185.ImpN17ErogSpettColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                SetField(Me(Me.dt750_185.ImpN17ErogSpettColumn), Value, Me.dt750_185.ImpN17ErogSpettColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17ErogSpett(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN17ErogSpettColumn), Me.dt750_185.ImpN17ErogSpettColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpN17ErogMusic As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN17ErogMusicColumn), Me.dt750_185.ImpN17ErogMusicColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                SetField(Me(Me.dt750_185.ImpN17ErogMusicColumn), Value, Me.dt750_185.ImpN17ErogMusicColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17ErogMusic(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN17ErogMusicColumn), Me.dt750_185.ImpN17ErogMusicColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpN17ErogSocc As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN17ErogSoccColumn), Me.dt750_185.ImpN17ErogSoccColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                SetField(Me(Me.dt750_185.ImpN17ErogSoccColumn), Value, Me.dt750_185.ImpN17ErogSoccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17ErogSocc(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN17ErogSoccColumn), Me.dt750_185.ImpN17ErogSoccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpN17ErogVenezia As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN17ErogVeneziaColumn), Me.dt750_185.ImpN17ErogVeneziaColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                SetField(Me(Me.dt750_185.ImpN17ErogVeneziaColumn), Value, Me.dt750_185.ImpN17ErogVeneziaColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
