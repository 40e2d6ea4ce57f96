Option Strict Off
Option Explicit On

Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Public ReadOnly Property AnnoPrec2_Prov(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec2_ProvColumn), Me.dt750_027.AnnoPrec2_ProvColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AnnoPrec2_Comuni() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec2_ComuniColumn), Me.dt750_027.AnnoPrec2_ComuniColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_027.AnnoPrec2_ComuniColumn), value, Me.dt750_027.AnnoPrec2_ComuniColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AnnoPrec2_Comuni(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec2_ComuniColumn), Me.dt750_027.AnnoPrec2_ComuniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AnnoPrec_GG() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_027.AnnoPrec_GGColumn), Me.dt750_027.AnnoPrec_GGColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(Me.dt750_027.AnnoPrec_GGColumn), value, Me.dt750_027.AnnoPrec_GGColumn.ColumnName)
            End Set
        End Property

        Public Property AnnoPrec_Beni() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec_BeniColumn), Me.dt750_027.AnnoPrec_BeniColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_027.AnnoPrec_BeniColumn), value, Me.dt750_027.AnnoPrec_BeniColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AnnoPrec_Beni(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec_BeniColumn), Me.dt750_027.AnnoPrec_BeniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AnnoPrec_ImmA10() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec_ImmA10Column), Me.dt750_027.AnnoPrec_ImmA10Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_027.AnnoPrec_ImmA10Column), value, Me.dt750_027.AnnoPrec_ImmA10Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AnnoPrec_ImmA10(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec_ImmA10Column), Me.dt750_027.AnnoPrec_ImmA10Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AnnoPrec_ImmAb() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec_ImmAbColumn), Me.dt750_027.AnnoPrec_ImmAbColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_027.AnnoPrec_ImmAbColumn), value, Me.dt750_027.AnnoPrec_ImmAbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AnnoPrec_ImmAb(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec_ImmAbColumn), Me.dt750_027.AnnoPrec_ImmAbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AnnoPrec_Imm() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec_ImmColumn), Me.dt750_027.AnnoPrec_ImmColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_027.AnnoPrec_ImmColumn), value, Me.dt750_027.AnnoPrec_ImmColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AnnoPrec_Imm(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec_ImmColumn), Me.dt750_027.AnnoPrec_ImmColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AnnoPrec_Altre() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec_AltreColumn), Me.dt750_027.AnnoPrec_AltreColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_027.AnnoPrec_AltreColumn), value, Me.dt750_027.AnnoPrec_AltreColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AnnoPrec_Altre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec_AltreColumn), Me.dt750_027.AnnoPrec_AltreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AnnoPrec_Ricavi() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec_RicaviColumn), Me.dt750_027.AnnoPrec_RicaviColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_027.AnnoPrec_RicaviColumn), value, Me.dt750_027.AnnoPrec_RicaviColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AnnoPrec_Ricavi(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec_RicaviColumn), Me.dt750_027.AnnoPrec_RicaviColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AnnoPrec_IncRim() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec_IncRimColumn), Me.dt750_027.AnnoPrec_IncRimColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_027.AnnoPrec_IncRimColumn), value, Me.dt750_027.AnnoPrec_IncRimColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AnnoPrec_IncRim(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec_IncRimColumn), Me.dt750_027.AnnoPrec_IncRimColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AnnoPrec_Prov() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec_ProvColumn), Me.dt750_027.AnnoPrec_ProvColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_027.AnnoPrec_ProvColumn), value, Me.dt750_027.AnnoPrec_ProvColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AnnoPrec_Prov(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec_ProvColumn), Me.dt750_027.AnnoPrec_ProvColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AnnoPrec_Comuni() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec_ComuniColumn), Me.dt750_027.AnnoPrec_ComuniColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_027.AnnoPrec_ComuniColumn), value, Me.dt750_027.AnnoPrec_ComuniColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AnnoPrec_Comuni(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec_ComuniColumn), Me.dt750_027.AnnoPrec_ComuniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Med_Beni() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Med_BeniColumn), Me.dt750_027.Med_BeniColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_027.Med_BeniColumn), value, Me.dt750_027.Med_BeniColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Med_Beni(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Med_BeniColumn), Me.dt750_027.Med_BeniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Med_ImmA10() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Med_ImmA10Column), Me.dt750_027.Med_ImmA10Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_027.Med_ImmA10Column), value, Me.dt750_027.Med_ImmA10Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Med_ImmA10(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Med_ImmA10Column), Me.dt750_027.Med_ImmA10Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Med_ImmAb() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Med_ImmAbColumn), Me.dt750_027.Med_ImmAbColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_027.Med_ImmAbColumn), value, Me.dt750_027.Med_ImmAbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Med_ImmAb(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Med_ImmAbColumn), Me.dt750_027.Med_ImmAbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Med_Imm() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Med_ImmColumn), Me.dt750_027.Med_ImmColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_027.Med_ImmColumn), value, Me.dt750_027.Med_ImmColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Med_Imm(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Med_ImmColumn), Me.dt750_027.Med_ImmColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Med_Altre() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Med_AltreColumn), Me.dt750_027.Med_AltreColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_027.Med_AltreColumn), value, Me.dt750_027.Med_AltreColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Med_Altre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Med_AltreColumn), Me.dt750_027.Med_AltreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Med_Ricavi() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Med_RicaviColumn), Me.dt750_027.Med_RicaviColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_027.Med_RicaviColumn), value, Me.dt750_027.Med_RicaviColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Med_Ricavi(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Med_RicaviColumn), Me.dt750_027.Med_RicaviColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Med_IncRim() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Med_IncRimColumn), Me.dt750_027.Med_IncRimColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_027.Med_IncRimColumn), value, Me.dt750_027.Med_IncRimColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Med_IncRim(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Med_IncRimColumn), Me.dt750_027.Med_IncRimColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Med_Prov() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Med_ProvColumn), Me.dt750_027.Med_ProvColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_027.Med_ProvColumn), value, Me.dt750_027.Med_ProvColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Med_Prov(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Med_ProvColumn), Me.dt750_027.Med_ProvColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Med_Comuni() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Med_ComuniColumn), Me.dt750_027.Med_ComuniColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_027.Med_ComuniColumn), value, Me.dt750_027.Med_ComuniColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Med_Comuni(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Med_ComuniColumn), Me.dt750_027.Med_ComuniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S12_c1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.S12_c1Column), Me.dt750_027.S12_c1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_027.S12_c1Column), value, Me.dt750_027.S12_c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S12_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.S12_c1Column), Me.dt750_027.S12_c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S12_c4() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.S12_c4Column), Me.dt750_027.S12_c4Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_027.S12_c4Column), value, Me.dt750_027.S12_c4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S12_c4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.S12_c4Column), Me.dt750_027.S12_c4Column.ColumnName, bolNegative)
            End Get
        End Property
    End Class

End Class
