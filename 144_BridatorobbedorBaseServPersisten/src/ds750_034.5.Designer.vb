Imports Bridator.Framework.Base.Serv_DefBase.DataSetBase

Partial Public Class ds750_034
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_034Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Public Property ImpSost21_Q14_4() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost21_Q14_4Column), Me.dt750_034.ImpSost21_Q14_4Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.ImpSost21_Q14_4Column), value, Me.dt750_034.ImpSost21_Q14_4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost21_Q14_4(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost21_Q14_4Column), Me.dt750_034.ImpSost21_Q14_4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost22_Q14_3() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q14_3Column), Me.dt750_034.ImpSost22_Q14_3Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.ImpSost22_Q14_3Column), value, Me.dt750_034.ImpSost22_Q14_3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost22_Q14_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q14_3Column), Me.dt750_034.ImpSost22_Q14_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost22_Q19_3() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q19_3Column), Me.dt750_034.ImpSost22_Q19_3Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.ImpSost22_Q19_3Column), value, Me.dt750_034.ImpSost22_Q19_3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost22_Q19_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q19_3Column), Me.dt750_034.ImpSost22_Q19_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost22_Q19_3Rid() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q19_3RidColumn), Me.dt750_034.ImpSost22_Q19_3RidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.ImpSost22_Q19_3RidColumn), value, Me.dt750_034.ImpSost22_Q19_3RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost22_Q19_3Rid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q19_3RidColumn), Me.dt750_034.ImpSost22_Q19_3RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost22_Q24_3() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q24_3Column), Me.dt750_034.ImpSost22_Q24_3Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.ImpSost22_Q24_3Column), value, Me.dt750_034.ImpSost22_Q24_3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost22_Q24_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q24_3Column), Me.dt750_034.ImpSost22_Q24_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost22_Q92_III() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q92_IIIColumn), Me.dt750_034.ImpSost22_Q92_IIIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.ImpSost22_Q92_IIIColumn), value, Me.dt750_034.ImpSost22_Q92_IIIColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost22_Q92_III(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q92_IIIColumn), Me.dt750_034.ImpSost22_Q92_IIIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost22_Q93_3() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q93_3Column), Me.dt750_034.ImpSost22_Q93_3Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.ImpSost22_Q93_3Column), value, Me.dt750_034.ImpSost22_Q93_3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost22_Q93_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q93_3Column), Me.dt750_034.ImpSost22_Q93_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost22_Q100_3() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q100_3Column), Me.dt750_034.ImpSost22_Q100_3Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.ImpSost22_Q100_3Column), value, Me.dt750_034.ImpSost22_Q100_3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost22_Q100_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q100_3Column), Me.dt750_034.ImpSost22_Q100_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost22_Q110_3() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q110_3Column), Me.dt750_034.ImpSost22_Q110_3Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.ImpSost22_Q110_3Column), value, Me.dt750_034.ImpSost22_Q110_3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost22_Q110_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q110_3Column), Me.dt750_034.ImpSost22_Q110_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotSaldo() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.TotSaldoColumn), Me.dt750_034.TotSaldoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.TotSaldoColumn), value, Me.dt750_034.TotSaldoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotSaldo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.TotSaldoColumn), Me.dt750_034.TotSaldoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotCreDimI() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.TotCreDimIColumn), Me.dt750_034.TotCreDimIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.TotCreDimIColumn), value, Me.dt750_034.TotCreDimIColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotCreDimI(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.TotCreDimIColumn), Me.dt750_034.TotCreDimIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotVersI() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.TotVersIColumn), Me.dt750_034.TotVersIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.TotVersIColumn), value, Me.dt750_034.TotVersIColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotVersI(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.TotVersIColumn), Me.dt750_034.TotVersIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc2Irap() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.Acc2IrapColumn), Me.dt750_034.Acc2IrapColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.Acc2IrapColumn), value, Me.dt750_034.Acc2IrapColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Acc2Irap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.Acc2IrapColumn), Me.dt750_034.Acc2IrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc2Etica() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.Acc2EticaColumn), Me.dt750_034.Acc2EticaColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.Acc2EticaColumn), value, Me.dt750_034.Acc2EticaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Acc2Etica(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.Acc2EticaColumn), Me.dt750_034.Acc2EticaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc2IVAFE() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.Acc2IVAFEColumn), Me.dt750_034.Acc2IVAFEColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.Acc2IVAFEColumn), value, Me.dt750_034.Acc2IVAFEColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Acc2IVAFE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.Acc2IVAFEColumn), Me.dt750_034.Acc2IVAFEColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc2IVIE() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.Acc2IVIEColumn), Me.dt750_034.Acc2IVIEColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.Acc2IVIEColumn), value, Me.dt750_034.Acc2IVIEColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Acc2IVIE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.Acc2IVIEColumn), Me.dt750_034.Acc2IVIEColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc2Cripto() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.Acc2CriptoColumn), Me.dt750_034.Acc2CriptoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.Acc2CriptoColumn), value, Me.dt750_034.Acc2CriptoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Acc2Cripto(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.Acc2CriptoColumn), Me.dt750_034.Acc2CriptoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Tot2Acc() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.Tot2AccColumn), Me.dt750_034.Tot2AccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.Tot2AccColumn), value, Me.dt750_034.Tot2AccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Tot2Acc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.Tot2AccColumn), Me.dt750_034.Tot2AccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotCreDimII() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.TotCreDimIIColumn), Me.dt750_034.TotCreDimIIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.TotCreDimIIColumn), value, Me.dt750_034.TotCreDimIIColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotCreDimII(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.TotCreDimIIColumn), Me.dt750_034.TotCreDimIIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotVersII() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.TotVersIIColumn), Me.dt750_034.TotVersIIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.TotVersIIColumn), value, Me.dt750_034.TotVersIIColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotVersII(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.TotVersIIColumn), Me.dt750_034.TotVersIIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotVers() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.TotVersColumn), Me.dt750_034.TotVersColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.TotVersColumn), value, Me.dt750_034.TotVersColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotVers(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.TotVersColumn), Me.dt750_034.TotVersColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost21_Q14_5() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost21_Q14_5Column), Me.dt750_034.ImpSost21_Q14_5Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.ImpSost21_Q14_5Column), value, Me.dt750_034.ImpSost21_Q14_5Column.ColumnName)
            End Set
        End Property

    End Class

End Class
