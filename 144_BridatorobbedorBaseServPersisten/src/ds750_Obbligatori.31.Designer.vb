Option Strict Off
Option Explicit On

Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_035Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Private dt750_035 As _750_035DataTable

        Public Property SalIrap As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.SalIrapColumn), Me.dt750_035.SalIrapColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.SalIrapColumn), value, Me.dt750_035.SalIrapColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SalIrap(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.SalIrapColumn), Me.dt750_035.SalIrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc1Irap As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.Acc1IrapColumn), Me.dt750_035.Acc1IrapColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.Acc1IrapColumn), value, Me.dt750_035.Acc1IrapColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Acc1Irap(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.Acc1IrapColumn), Me.dt750_035.Acc1IrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc2Irap As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.Acc2IrapColumn), Me.dt750_035.Acc2IrapColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.Acc2IrapColumn), value, Me.dt750_035.Acc2IrapColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Acc2Irap(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.Acc2IrapColumn), Me.dt750_035.Acc2IrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSostQ49 As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.ImpSostQ49Column), Me.dt750_035.ImpSostQ49Column.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.ImpSostQ49Column), value, Me.dt750_035.ImpSostQ49Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSostQ49(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.ImpSostQ49Column), Me.dt750_035.ImpSostQ49Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc1Etica As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.Acc1EticaColumn), Me.dt750_035.Acc1EticaColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.Acc1EticaColumn), value, Me.dt750_035.Acc1EticaColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Acc1Etica(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.Acc1EticaColumn), Me.dt750_035.Acc1EticaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DirCamPrinc As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.DirCamPrincColumn), Me.dt750_035.DirCamPrincColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.DirCamPrincColumn), value, Me.dt750_035.DirCamPrincColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DirCamPrinc(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.DirCamPrincColumn), Me.dt750_035.DirCamPrincColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DirCamUniLoc As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.DirCamUniLocColumn), Me.dt750_035.DirCamUniLocColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.DirCamUniLocColumn), value, Me.dt750_035.DirCamUniLocColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DirCamUniLoc(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.DirCamUniLocColumn), Me.dt750_035.DirCamUniLocColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DirCamTot As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.DirCamTotColumn), Me.dt750_035.DirCamTotColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.DirCamTotColumn), value, Me.dt750_035.DirCamTotColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DirCamTot(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.DirCamTotColumn), Me.dt750_035.DirCamTotColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IvaStuE As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.IvaStuEColumn), Me.dt750_035.IvaStuEColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.IvaStuEColumn), value, Me.dt750_035.IvaStuEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property IvaStuE(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.IvaStuEColumn), Me.dt750_035.IvaStuEColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IvaStuF As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.IvaStuFColumn), Me.dt750_035.IvaStuFColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.IvaStuFColumn), value, Me.dt750_035.IvaStuFColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property IvaStuF(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.IvaStuFColumn), Me.dt750_035.IvaStuFColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IvaStuG As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.IvaStuGColumn), Me.dt750_035.IvaStuGColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.IvaStuGColumn), value, Me.dt750_035.IvaStuGColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property IvaStuG(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.IvaStuGColumn), Me.dt750_035.IvaStuGColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IvaStu As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.IvaStuColumn), Me.dt750_035.IvaStuColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.IvaStuColumn), value, Me.dt750_035.IvaStuColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property IvaStu(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.IvaStuColumn), Me.dt750_035.IvaStuColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property SalSostQ8 As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.SalSostQ8Column), Me.dt750_035.SalSostQ8Column.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.SalSostQ8Column), value, Me.dt750_035.SalSostQ8Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SalSostQ8(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.SalSostQ8Column), Me.dt750_035.SalSostQ8Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSostQ14 As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.ImpSostQ14Column), Me.dt750_035.ImpSostQ14Column.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.ImpSostQ14Column), value, Me.dt750_035.ImpSostQ14Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSostQ14(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.ImpSostQ14Column), Me.dt750_035.ImpSostQ14Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSostQ19 As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.ImpSostQ19Column), Me.dt750_035.ImpSostQ19Column.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.ImpSostQ19Column), value, Me.dt750_035.ImpSostQ19Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSostQ19(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.ImpSostQ19Column), Me.dt750_035.ImpSostQ19Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSostQ24 As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.ImpSostQ24Column), Me.dt750_035.ImpSostQ24Column.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.ImpSostQ24Column), value, Me.dt750_035.ImpSostQ24Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSostQ24(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.ImpSostQ24Column), Me.dt750_035.ImpSostQ24Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSostQ25c4 As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.ImpSostQ25c4Column), Me.dt750_035.ImpSostQ25c4Column.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.ImpSostQ25c4Column), value, Me.dt750_035.ImpSostQ25c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSostQ25c4(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.ImpSostQ25c4Column), Me.dt750_035.ImpSostQ25c4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSostQ25c6 As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.ImpSostQ25c6Column), Me.dt750_035.ImpSostQ25c6Column.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.ImpSostQ25c6Column), value, Me.dt750_035.ImpSostQ25c6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSostQ25c6(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.ImpSostQ25c6Column), Me.dt750_035.ImpSostQ25c6Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSostQ28 As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.ImpSostQ28Column), Me.dt750_035.ImpSostQ28Column.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.ImpSostQ28Column), value, Me.dt750_035.ImpSostQ28Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSostQ28(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.ImpSostQ28Column), Me.dt750_035.ImpSostQ28Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSostQ69_1 As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.ImpSostQ69_1Column), Me.dt750_035.ImpSostQ69_1Column.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.ImpSostQ69_1Column), value, Me.dt750_035.ImpSostQ69_1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSostQ69_1(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.ImpSostQ69_1Column), Me.dt750_035.ImpSostQ69_1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSosNoleggio As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.ImpSosNoleggioColumn), Me.dt750_035.ImpSosNoleggioColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.ImpSosNoleggioColumn), value, Me.dt750_035.ImpSosNoleggioColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSosNoleggio(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.ImpSosNoleggioColumn), Me.dt750_035.ImpSosNoleggioColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSostQ92 As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.ImpSostQ92Column), Me.dt750_035.ImpSostQ92Column.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.ImpSostQ92Column), value, Me.dt750_035.ImpSostQ92Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSostQ92(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.ImpSostQ92Column), Me.dt750_035.ImpSostQ92Column.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
