Option Strict Off

Imports System
Imports System.Data

Partial Public Class dsTraIMP_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _IMP_024Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dtIMP_024 As _IMP_024DataTable
        
        Public Property ChiavePadre() As String
            Get 
                Return MyBase.GetFieldString(MyBase.Item(Me.dtIMP_024.ChiavePadreColumn), Me.dtIMP_024.ChiavePadreColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.ChiavePadreColumn), value, Me.dtIMP_024.ChiavePadreColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChiaveCustom() As String
            Get 
                Return MyBase.GetFieldString(MyBase.Item(Me.dtIMP_024.ChiaveCustomColumn), Me.dtIMP_024.ChiaveCustomColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.ChiaveCustomColumn), value, Me.dtIMP_024.ChiaveCustomColumn.ColumnName)
            End Set
        End Property
        
        Public Property RipContab() As String
            Get 
                Return MyBase.GetFieldString(MyBase.Item(Me.dtIMP_024.RipContabColumn), Me.dtIMP_024.RipContabColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.RipContabColumn), value, Me.dtIMP_024.RipContabColumn.ColumnName)
            End Set
        End Property
        
        Public Property Calc_H() As Short
            Get 
                Return MyBase.GetFieldShort(MyBase.Item(Me.dtIMP_024.Calc_HColumn), Me.dtIMP_024.Calc_HColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.Calc_HColumn), value, Me.dtIMP_024.Calc_HColumn.ColumnName)
            End Set
        End Property
        
        Public Property CalcImpDifIrap() As Short
            Get 
                Return MyBase.GetFieldShort(MyBase.Item(Me.dtIMP_024.CalcImpDifIrapColumn), Me.dtIMP_024.CalcImpDifIrapColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.CalcImpDifIrapColumn), value, Me.dtIMP_024.CalcImpDifIrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property H_Plus_Imp() As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_Plus_ImpColumn), Me.dtIMP_024.H_Plus_ImpColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.H_Plus_ImpColumn), value, Me.dtIMP_024.H_Plus_ImpColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_Plus_Imp(ByVal bolNegative As Boolean) As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_Plus_ImpColumn), Me.dtIMP_024.H_Plus_ImpColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_Plus_1() As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_Plus_1Column), Me.dtIMP_024.H_Plus_1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.H_Plus_1Column), value, Me.dtIMP_024.H_Plus_1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_Plus_1(ByVal bolNegative As Boolean) As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_Plus_1Column), Me.dtIMP_024.H_Plus_1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_Plus_2() As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_Plus_2Column), Me.dtIMP_024.H_Plus_2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.H_Plus_2Column), value, Me.dtIMP_024.H_Plus_2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_Plus_2(ByVal bolNegative As Boolean) As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_Plus_2Column), Me.dtIMP_024.H_Plus_2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_Plus_3() As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_Plus_3Column), Me.dtIMP_024.H_Plus_3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.H_Plus_3Column), value, Me.dtIMP_024.H_Plus_3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_Plus_3(ByVal bolNegative As Boolean) As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_Plus_3Column), Me.dtIMP_024.H_Plus_3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_Plus_Res() As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_Plus_ResColumn), Me.dtIMP_024.H_Plus_ResColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.H_Plus_ResColumn), value, Me.dtIMP_024.H_Plus_ResColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_Plus_Res(ByVal bolNegative As Boolean) As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_Plus_ResColumn), Me.dtIMP_024.H_Plus_ResColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_Plus_Irap() As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_Plus_IrapColumn), Me.dtIMP_024.H_Plus_IrapColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.H_Plus_IrapColumn), value, Me.dtIMP_024.H_Plus_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_Plus_Irap(ByVal bolNegative As Boolean) As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_Plus_IrapColumn), Me.dtIMP_024.H_Plus_IrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_1_Imp() As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_1_ImpColumn), Me.dtIMP_024.H_1_ImpColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.H_1_ImpColumn), value, Me.dtIMP_024.H_1_ImpColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_1_Imp(ByVal bolNegative As Boolean) As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_1_ImpColumn), Me.dtIMP_024.H_1_ImpColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_1_1() As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_1_1Column), Me.dtIMP_024.H_1_1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.H_1_1Column), value, Me.dtIMP_024.H_1_1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_1_1(ByVal bolNegative As Boolean) As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_1_1Column), Me.dtIMP_024.H_1_1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_1_2() As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_1_2Column), Me.dtIMP_024.H_1_2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.H_1_2Column), value, Me.dtIMP_024.H_1_2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_1_2(ByVal bolNegative As Boolean) As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_1_2Column), Me.dtIMP_024.H_1_2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_1_3() As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_1_3Column), Me.dtIMP_024.H_1_3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.H_1_3Column), value, Me.dtIMP_024.H_1_3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_1_3(ByVal bolNegative As Boolean) As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_1_3Column), Me.dtIMP_024.H_1_3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_1_Res() As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_1_ResColumn), Me.dtIMP_024.H_1_ResColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.H_1_ResColumn), value, Me.dtIMP_024.H_1_ResColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_1_Res(ByVal bolNegative As Boolean) As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_1_ResColumn), Me.dtIMP_024.H_1_ResColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_1_Irap() As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_1_IrapColumn), Me.dtIMP_024.H_1_IrapColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.H_1_IrapColumn), value, Me.dtIMP_024.H_1_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_1_Irap(ByVal bolNegative As Boolean) As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_1_IrapColumn), Me.dtIMP_024.H_1_IrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_2_Imp() As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_2_ImpColumn), Me.dtIMP_024.H_2_ImpColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.H_2_ImpColumn), value, Me.dtIMP_024.H_2_ImpColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_2_Imp(ByVal bolNegative As Boolean) As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_2_ImpColumn), Me.dtIMP_024.H_2_ImpColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_2_1() As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_2_1Column), Me.dtIMP_024.H_2_1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.H_2_1Column), value, Me.dtIMP_024.H_2_1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_2_1(ByVal bolNegative As Boolean) As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_2_1Column), Me.dtIMP_024.H_2_1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_2_2() As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_2_2Column), Me.dtIMP_024.H_2_2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.H_2_2Column), value, Me.dtIMP_024.H_2_2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_2_2(ByVal bolNegative As Boolean) As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_2_2Column), Me.dtIMP_024.H_2_2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_2_Res() As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_2_ResColumn), Me.dtIMP_024.H_2_ResColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.H_2_ResColumn), value, Me.dtIMP_024.H_2_ResColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_2_Res(ByVal bolNegative As Boolean) As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_2_ResColumn), Me.dtIMP_024.H_2_ResColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_2_Irap() As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_2_IrapColumn), Me.dtIMP_024.H_2_IrapColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.H_2_IrapColumn), value, Me.dtIMP_024.H_2_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_2_Irap(ByVal bolNegative As Boolean) As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_2_IrapColumn), Me.dtIMP_024.H_2_IrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_3_Imp() As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_3_ImpColumn), Me.dtIMP_024.H_3_ImpColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.H_3_ImpColumn), value, Me.dtIMP_024.H_3_ImpColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_3_Imp(ByVal bolNegative As Boolean) As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_3_ImpColumn), Me.dtIMP_024.H_3_ImpColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_3_1() As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_3_1Column), Me.dtIMP_024.H_3_1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.H_3_1Column), value, Me.dtIMP_024.H_3_1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_3_1(ByVal bolNegative As Boolean) As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_3_1Column), Me.dtIMP_024.H_3_1Column.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class
