Option Explicit On
Option Strict On

Imports System.ComponentModel
Imports System.Data
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase

    Partial Public Class _750_035Row
        Inherits DataRowBase

        Public ReadOnly Property ImpSostQ105(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.ImpSostQ105Column), dt750_035.ImpSostQ105Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property SalSostT39() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.SalSostT39Column), dt750_035.SalSostT39Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_035.SalSostT39Column), value, dt750_035.SalSostT39Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SalSostT39(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.SalSostT39Column), dt750_035.SalSostT39Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property SalSostT105T106_II() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.SalSostT105T106_IIColumn), dt750_035.SalSostT105T106_IIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_035.SalSostT105T106_IIColumn), value, dt750_035.SalSostT105T106_IIColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SalSostT105T106_II(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.SalSostT105T106_IIColumn), dt750_035.SalSostT105T106_IIColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property SalSostT107T108() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.SalSostT107T108Column), dt750_035.SalSostT107T108Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_035.SalSostT107T108Column), value, dt750_035.SalSostT107T108Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SalSostT107T108(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.SalSostT107T108Column), dt750_035.SalSostT107T108Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property SostM_SezVII_I() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.SostM_SezVII_IColumn), dt750_035.SostM_SezVII_IColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_035.SostM_SezVII_IColumn), value, dt750_035.SostM_SezVII_IColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SostM_SezVII_I(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.SostM_SezVII_IColumn), dt750_035.SostM_SezVII_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property I_ImpSostQ96() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_ImpSostQ96Column), dt750_035.I_ImpSostQ96Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_035.I_ImpSostQ96Column), value, dt750_035.I_ImpSostQ96Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_ImpSostQ96(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_ImpSostQ96Column), dt750_035.I_ImpSostQ96Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property I_ImpSostQ97() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_ImpSostQ97Column), dt750_035.I_ImpSostQ97Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_035.I_ImpSostQ97Column), value, dt750_035.I_ImpSostQ97Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_ImpSostQ97(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_ImpSostQ97Column), dt750_035.I_ImpSostQ97Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property I_ImpSostQ101_1() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_ImpSostQ101_1Column), dt750_035.I_ImpSostQ101_1Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_035.I_ImpSostQ101_1Column), value, dt750_035.I_ImpSostQ101_1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_ImpSostQ101_1(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_ImpSostQ101_1Column), dt750_035.I_ImpSostQ101_1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property I_ImpSostQ101_2() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_ImpSostQ101_2Column), dt750_035.I_ImpSostQ101_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_035.I_ImpSostQ101_2Column), value, dt750_035.I_ImpSostQ101_2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_ImpSostQ101_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_ImpSostQ101_2Column), dt750_035.I_ImpSostQ101_2Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property I_ImpSostQ105() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_ImpSostQ105Column), dt750_035.I_ImpSostQ105Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_035.I_ImpSostQ105Column), value, dt750_035.I_ImpSostQ105Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_ImpSostQ105(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_ImpSostQ105Column), dt750_035.I_ImpSostQ105Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property I_SalSostT39() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_SalSostT39Column), dt750_035.I_SalSostT39Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_035.I_SalSostT39Column), value, dt750_035.I_SalSostT39Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_SalSostT39(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_SalSostT39Column), dt750_035.I_SalSostT39Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property I_SalSostT105T106_II() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_SalSostT105T106_IIColumn), dt750_035.I_SalSostT105T106_IIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_035.I_SalSostT105T106_IIColumn), value, dt750_035.I_SalSostT105T106_IIColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_SalSostT105T106_II(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_SalSostT105T106_IIColumn), dt750_035.I_SalSostT105T106_IIColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property I_SalSostT107T108() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_SalSostT107T108Column), dt750_035.I_SalSostT107T108Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_035.I_SalSostT107T108Column), value, dt750_035.I_SalSostT107T108Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_SalSostT107T108(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_SalSostT107T108Column), dt750_035.I_SalSostT107T108Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property I_SostM_SezVII_I() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_SostM_SezVII_IColumn), dt750_035.I_SostM_SezVII_IColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_035.I_SostM_SezVII_IColumn), value, dt750_035.I_SostM_SezVII_IColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_SostM_SezVII_I(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_SostM_SezVII_IColumn), dt750_035.I_SostM_SezVII_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ImpSost23_Q96() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.ImpSost23_Q96Column), dt750_035.ImpSost23_Q96Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_035.ImpSost23_Q96Column), value, dt750_035.ImpSost23_Q96Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost23_Q96(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.ImpSost23_Q96Column), dt750_035.ImpSost23_Q96Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ImpSost23_Q97() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.ImpSost23_Q97Column), dt750_035.ImpSost23_Q97Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_035.ImpSost23_Q97Column), value, dt750_035.ImpSost23_Q97Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost23_Q97(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.ImpSost23_Q97Column), dt750_035.ImpSost23_Q97Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property I_ImpSost23_Q96() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_ImpSost23_Q96Column), dt750_035.I_ImpSost23_Q96Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_035.I_ImpSost23_Q96Column), value, dt750_035.I_ImpSost23_Q96Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_ImpSost23_Q96(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_ImpSost23_Q96Column), dt750_035.I_ImpSost23_Q96Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property I_ImpSost23_Q97() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_ImpSost23_Q97Column), dt750_035.I_ImpSost23_Q97Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_035.I_ImpSost23_Q97Column), value, dt750_035.I_ImpSost23_Q97Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_ImpSost23_Q97(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_ImpSost23_Q97Column), dt750_035.I_ImpSost23_Q97Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ImpSostQ92Sup3_2() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.ImpSostQ92Sup3_2Column), dt750_035.ImpSostQ92Sup3_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_035.ImpSostQ92Sup3_2Column), value, dt750_035.ImpSostQ92Sup3_2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSostQ92Sup3_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.ImpSostQ92Sup3_2Column), dt750_035.ImpSostQ92Sup3_2Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ImpSostQ93Sup3_2() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.ImpSostQ93Sup3_2Column), dt750_035.ImpSostQ93Sup3_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_035.ImpSostQ93Sup3_2Column), value, dt750_035.ImpSostQ93Sup3_2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSostQ93Sup3_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.ImpSostQ93Sup3_2Column), dt750_035.ImpSostQ93Sup3_2Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property I_ImpSostQ92Sup3_2() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_ImpSostQ92Sup3_2Column), dt750_035.I_ImpSostQ92Sup3_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_035.I_ImpSostQ92Sup3_2Column), value, dt750_035.I_ImpSostQ92Sup3_2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_ImpSostQ92Sup3_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_ImpSostQ92Sup3_2Column), dt750_035.I_ImpSostQ92Sup3_2Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property I_ImpSostQ93Sup3_2() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_ImpSostQ93Sup3_2Column), dt750_035.I_ImpSostQ93Sup3_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_035.I_ImpSostQ93Sup3_2Column), value, dt750_035.I_ImpSostQ93Sup3_2Column.ColumnName)
            End Set
        End Property

    End Class
End Class
