Option Strict Off
Option Explicit On

Partial Public Class ds750_089
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_089Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' A_ImpQuoInvioDicRed
        ''' </summary>
        Public ReadOnly Property A_ImpQuoInvioDicRed(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.A_ImpQuoInvioDicRedColumn), Me.dt750_089.A_ImpQuoInvioDicRedColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' A_ImpQuoInvioDicIrap
        ''' </summary>
        Public Property A_ImpQuoInvioDicIrap() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.A_ImpQuoInvioDicIrapColumn), Me.dt750_089.A_ImpQuoInvioDicIrapColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_089.A_ImpQuoInvioDicIrapColumn), value, Me.dt750_089.A_ImpQuoInvioDicIrapColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' A_ImpQuoInvioDicIrap
        ''' </summary>
        Public ReadOnly Property A_ImpQuoInvioDicIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.A_ImpQuoInvioDicIrapColumn), Me.dt750_089.A_ImpQuoInvioDicIrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' A_IrapIAcc
        ''' </summary>
        Public Property A_IrapIAcc() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.A_IrapIAccColumn), Me.dt750_089.A_IrapIAccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_089.A_IrapIAccColumn), value, Me.dt750_089.A_IrapIAccColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' A_IrapIAcc
        ''' </summary>
        Public ReadOnly Property A_IrapIAcc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.A_IrapIAccColumn), Me.dt750_089.A_IrapIAccColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' A_IrapIIAcc
        ''' </summary>
        Public Property A_IrapIIAcc() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.A_IrapIIAccColumn), Me.dt750_089.A_IrapIIAccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_089.A_IrapIIAccColumn), value, Me.dt750_089.A_IrapIIAccColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' A_IrapIIAcc
        ''' </summary>
        Public ReadOnly Property A_IrapIIAcc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.A_IrapIIAccColumn), Me.dt750_089.A_IrapIIAccColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' A_EticaIAcc
        ''' </summary>
        Public Property A_EticaIAcc() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.A_EticaIAccColumn), Me.dt750_089.A_EticaIAccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_089.A_EticaIAccColumn), value, Me.dt750_089.A_EticaIAccColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' A_EticaIAcc
        ''' </summary>
        Public ReadOnly Property A_EticaIAcc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.A_EticaIAccColumn), Me.dt750_089.A_EticaIAccColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' A_EticaIIAcc
        ''' </summary>
        Public Property A_EticaIIAcc() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.A_EticaIIAccColumn), Me.dt750_089.A_EticaIIAccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_089.A_EticaIIAccColumn), value, Me.dt750_089.A_EticaIIAccColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' A_EticaIIAcc
        ''' </summary>
        Public ReadOnly Property A_EticaIIAcc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.A_EticaIIAccColumn), Me.dt750_089.A_EticaIIAccColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' A_IVAFEIAcc
        ''' </summary>
        Public Property A_IVAFEIAcc() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.A_IVAFEIAccColumn), Me.dt750_089.A_IVAFEIAccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_089.A_IVAFEIAccColumn), value, Me.dt750_089.A_IVAFEIAccColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' A_IVAFEIAcc
        ''' </summary>
        Public ReadOnly Property A_IVAFEIAcc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.A_IVAFEIAccColumn), Me.dt750_089.A_IVAFEIAccColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' A_IVAFEIIAcc
        ''' </summary>
        Public Property A_IVAFEIIAcc() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.A_IVAFEIIAccColumn), Me.dt750_089.A_IVAFEIIAccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_089.A_IVAFEIIAccColumn), value, Me.dt750_089.A_IVAFEIIAccColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' A_IVAFEIIAcc
        ''' </summary>
        Public ReadOnly Property A_IVAFEIIAcc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.A_IVAFEIIAccColumn), Me.dt750_089.A_IVAFEIIAccColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' A_IVIEIAcc
        ''' </summary>
        Public Property A_IVIEIAcc() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.A_IVIEIAccColumn), Me.dt750_089.A_IVIEIAccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_089.A_IVIEIAccColumn), value, Me.dt750_089.A_IVIEIAccColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' A_IVIEIAcc
        ''' </summary>
        Public ReadOnly Property A_IVIEIAcc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.A_IVIEIAccColumn), Me.dt750_089.A_IVIEIAccColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' A_IVIEIIAcc
        ''' </summary>
        Public Property A_IVIEIIAcc() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.A_IVIEIIAccColumn), Me.dt750_089.A_IVIEIIAccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_089.A_IVIEIIAccColumn), value, Me.dt750_089.A_IVIEIIAccColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' A_IVIEIIAcc
        ''' </summary>
        Public ReadOnly Property A_IVIEIIAcc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.A_IVIEIIAccColumn), Me.dt750_089.A_IVIEIIAccColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' A_Totale
        ''' </summary>
        Public Property A_Totale() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.A_TotaleColumn), Me.dt750_089.A_TotaleColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_089.A_TotaleColumn), value, Me.dt750_089.A_TotaleColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' A_Totale
        ''' </summary>
        Public ReadOnly Property A_Totale(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.A_TotaleColumn), Me.dt750_089.A_TotaleColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' B_ReddEuro
        ''' </summary>
        Public Property B_ReddEuro() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.B_ReddEuroColumn), Me.dt750_089.B_ReddEuroColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_089.B_ReddEuroColumn), value, Me.dt750_089.B_ReddEuroColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' B_ReddEuro
        ''' </summary>
        Public ReadOnly Property B_ReddEuro(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.B_ReddEuroColumn), Me.dt750_089.B_ReddEuroColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' B_Perc
        ''' </summary>
        Public Property B_Perc() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.B_PercColumn), Me.dt750_089.B_PercColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_089.B_PercColumn), value, Me.dt750_089.B_PercColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' B_Perc
        ''' </summary>
        Public ReadOnly Property B_Perc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.B_PercColumn), Me.dt750_089.B_PercColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' B_Minimo
        ''' </summary>
        Public Property B_Minimo() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.B_MinimoColumn), Me.dt750_089.B_MinimoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_089.B_MinimoColumn), value, Me.dt750_089.B_MinimoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' B_Minimo
        ''' </summary>
        Public ReadOnly Property B_Minimo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.B_MinimoColumn), Me.dt750_089.B_MinimoColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' B_Massimo
        ''' </summary>
        Public Property B_Massimo() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.B_MassimoColumn), Me.dt750_089.B_MassimoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_089.B_MassimoColumn), value, Me.dt750_089.B_MassimoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' B_Massimo
        ''' </summary>
        Public ReadOnly Property B_Massimo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.B_MassimoColumn), Me.dt750_089.B_MassimoColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' B_CalcTotale
        ''' </summary>
        Public Property B_CalcTotale() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.B_CalcTotaleColumn), Me.dt750_089.B_CalcTotaleColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(Me.dt750_089.B_CalcTotaleColumn), value, Me.dt750_089.B_CalcTotaleColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' B_Totale
        ''' </summary>
        Public Property B_Totale() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.B_TotaleColumn), Me.dt750_089.B_TotaleColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_089.B_TotaleColumn), value, Me.dt750_089.B_TotaleColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' B_Totale
        ''' </summary>
        Public ReadOnly Property B_Totale(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.B_TotaleColumn), Me.dt750_089.B_TotaleColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' C_Num_Ter
        ''' </summary>
        Public Property C_Num_Ter() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_089.C_Num_TerColumn), Me.dt750_089.C_Num_TerColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_089.C_Num_TerColumn), value, Me.dt750_089.C_Num_TerColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' C_Num_Ter
        ''' </summary>
        Public ReadOnly Property C_Num_Ter(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_089.C_Num_TerColumn), Me.dt750_089.C_Num_TerColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' C_Ter
        ''' </summary>
        Public Property C_Ter() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.C_TerColumn), Me.dt750_089.C_TerColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_089.C_TerColumn), value, Me.dt750_089.C_TerColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' C_Ter
        ''' </summary>
        Public ReadOnly Property C_Ter(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.C_TerColumn), Me.dt750_089.C_TerColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' C_FraTer
        ''' </summary>
        Public Property C_FraTer() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.C_FraTerColumn), Me.dt750_089.C_FraTerColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_089.C_FraTerColumn), value, Me.dt750_089.C_FraTerColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' C_FraTer
        ''' </summary>
        Public ReadOnly Property C_FraTer(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.C_FraTerColumn), Me.dt750_089.C_FraTerColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' C_Num_Fab
        ''' </summary>
        Public Property C_Num_Fab() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_089.C_Num_FabColumn), Me.dt750_089.C_Num_FabColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_089.C_Num_FabColumn), value, Me.dt750_089.C_Num_FabColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' C_Num_Fab
        ''' </summary>
        Public ReadOnly Property C_Num_Fab(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_089.C_Num_FabColumn), Me.dt750_089.C_Num_FabColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' C_Fab
        ''' </summary>
        Public Property C_Fab() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.C_FabColumn), Me.dt750_089.C_FabColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_089.C_FabColumn), value, Me.dt750_089.C_FabColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' C_Fab
        ''' </summary>
        Public ReadOnly Property C_Fab(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.C_FabColumn), Me.dt750_089.C_FabColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' C_FraFab
        ''' </summary>
        Public Property C_FraFab() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.C_FraFabColumn), Me.dt750_089.C_FraFabColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_089.C_FraFabColumn), value, Me.dt750_089.C_FraFabColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' C_FraFab
        ''' </summary>
        Public ReadOnly Property C_FraFab(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.C_FraFabColumn), Me.dt750_089.C_FraFabColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
