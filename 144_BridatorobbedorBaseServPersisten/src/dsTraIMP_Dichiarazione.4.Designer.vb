Option Explicit On
Option Infer Off
Option Strict On

Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class dsTraIMP_Dichiarazione
    Inherits DataSetBase
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _IMP_016Row
        Inherits DataRowBase
        
        Private dtIMP_016 As _IMP_016DataTable
        
        Public ReadOnly Property H_Plus_1_NoIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_Plus_1_NoIrapColumn), Me.dtIMP_016.H_Plus_1_NoIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_1_1_NoIrap() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_1_1_NoIrapColumn), Me.dtIMP_016.H_1_1_NoIrapColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Decimal)(Me(Me.dtIMP_016.H_1_1_NoIrapColumn), value, Me.dtIMP_016.H_1_1_NoIrapColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_1_1_NoIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_1_1_NoIrapColumn), Me.dtIMP_016.H_1_1_NoIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_2_1_NoIrap() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_2_1_NoIrapColumn), Me.dtIMP_016.H_2_1_NoIrapColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Decimal)(Me(Me.dtIMP_016.H_2_1_NoIrapColumn), value, Me.dtIMP_016.H_2_1_NoIrapColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_2_1_NoIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_2_1_NoIrapColumn), Me.dtIMP_016.H_2_1_NoIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_Tot_1_NoIrap() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_Tot_1_NoIrapColumn), Me.dtIMP_016.H_Tot_1_NoIrapColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Decimal)(Me(Me.dtIMP_016.H_Tot_1_NoIrapColumn), value, Me.dtIMP_016.H_Tot_1_NoIrapColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_Tot_1_NoIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_Tot_1_NoIrapColumn), Me.dtIMP_016.H_Tot_1_NoIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_Plus_2_NoIrap() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_Plus_2_NoIrapColumn), Me.dtIMP_016.H_Plus_2_NoIrapColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Decimal)(Me(Me.dtIMP_016.H_Plus_2_NoIrapColumn), value, Me.dtIMP_016.H_Plus_2_NoIrapColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_Plus_2_NoIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_Plus_2_NoIrapColumn), Me.dtIMP_016.H_Plus_2_NoIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_1_2_NoIrap() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_1_2_NoIrapColumn), Me.dtIMP_016.H_1_2_NoIrapColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Decimal)(Me(Me.dtIMP_016.H_1_2_NoIrapColumn), value, Me.dtIMP_016.H_1_2_NoIrapColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_1_2_NoIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_1_2_NoIrapColumn), Me.dtIMP_016.H_1_2_NoIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_2_2_NoIrap() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_2_2_NoIrapColumn), Me.dtIMP_016.H_2_2_NoIrapColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Decimal)(Me(Me.dtIMP_016.H_2_2_NoIrapColumn), value, Me.dtIMP_016.H_2_2_NoIrapColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_2_2_NoIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_2_2_NoIrapColumn), Me.dtIMP_016.H_2_2_NoIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_3_2_NoIrap() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_3_2_NoIrapColumn), Me.dtIMP_016.H_3_2_NoIrapColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Decimal)(Me(Me.dtIMP_016.H_3_2_NoIrapColumn), value, Me.dtIMP_016.H_3_2_NoIrapColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_3_2_NoIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_3_2_NoIrapColumn), Me.dtIMP_016.H_3_2_NoIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_Tot_2_NoIrap() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_Tot_2_NoIrapColumn), Me.dtIMP_016.H_Tot_2_NoIrapColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Decimal)(Me(Me.dtIMP_016.H_Tot_2_NoIrapColumn), value, Me.dtIMP_016.H_Tot_2_NoIrapColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_Tot_2_NoIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_Tot_2_NoIrapColumn), Me.dtIMP_016.H_Tot_2_NoIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_Plus_Imp_NoIrap() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_Plus_Imp_NoIrapColumn), Me.dtIMP_016.H_Plus_Imp_NoIrapColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Decimal)(Me(Me.dtIMP_016.H_Plus_Imp_NoIrapColumn), value, Me.dtIMP_016.H_Plus_Imp_NoIrapColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_Plus_Imp_NoIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_Plus_Imp_NoIrapColumn), Me.dtIMP_016.H_Plus_Imp_NoIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_1_Imp_NoIrap() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_1_Imp_NoIrapColumn), Me.dtIMP_016.H_1_Imp_NoIrapColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Decimal)(Me(Me.dtIMP_016.H_1_Imp_NoIrapColumn), value, Me.dtIMP_016.H_1_Imp_NoIrapColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_1_Imp_NoIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_1_Imp_NoIrapColumn), Me.dtIMP_016.H_1_Imp_NoIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_2_Imp_NoIrap() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_2_Imp_NoIrapColumn), Me.dtIMP_016.H_2_Imp_NoIrapColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Decimal)(Me(Me.dtIMP_016.H_2_Imp_NoIrapColumn), value, Me.dtIMP_016.H_2_Imp_NoIrapColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_2_Imp_NoIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_2_Imp_NoIrapColumn), Me.dtIMP_016.H_2_Imp_NoIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_3_Imp_NoIrap() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_3_Imp_NoIrapColumn), Me.dtIMP_016.H_3_Imp_NoIrapColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Decimal)(Me(Me.dtIMP_016.H_3_Imp_NoIrapColumn), value, Me.dtIMP_016.H_3_Imp_NoIrapColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_3_Imp_NoIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_3_Imp_NoIrapColumn), Me.dtIMP_016.H_3_Imp_NoIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_Plus_NoIrap() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_Plus_NoIrapColumn), Me.dtIMP_016.H_Plus_NoIrapColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Decimal)(Me(Me.dtIMP_016.H_Plus_NoIrapColumn), value, Me.dtIMP_016.H_Plus_NoIrapColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_Plus_NoIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_Plus_NoIrapColumn), Me.dtIMP_016.H_Plus_NoIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_1_NoIrap() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_1_NoIrapColumn), Me.dtIMP_016.H_1_NoIrapColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Decimal)(Me(Me.dtIMP_016.H_1_NoIrapColumn), value, Me.dtIMP_016.H_1_NoIrapColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_1_NoIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_1_NoIrapColumn), Me.dtIMP_016.H_1_NoIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_Tot_NoIrap() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_Tot_NoIrapColumn), Me.dtIMP_016.H_Tot_NoIrapColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Decimal)(Me(Me.dtIMP_016.H_Tot_NoIrapColumn), value, Me.dtIMP_016.H_Tot_NoIrapColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_Tot_NoIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_Tot_NoIrapColumn), Me.dtIMP_016.H_Tot_NoIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NoSoci_Tot_1() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.NoSoci_Tot_1Column), Me.dtIMP_016.NoSoci_Tot_1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Decimal)(Me(Me.dtIMP_016.NoSoci_Tot_1Column), value, Me.dtIMP_016.NoSoci_Tot_1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property NoSoci_Tot_1(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.NoSoci_Tot_1Column), Me.dtIMP_016.NoSoci_Tot_1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NoSoci_PagPer() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.NoSoci_PagPerColumn), Me.dtIMP_016.NoSoci_PagPerColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Decimal)(Me(Me.dtIMP_016.NoSoci_PagPerColumn), value, Me.dtIMP_016.NoSoci_PagPerColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property NoSoci_PagPer(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.NoSoci_PagPerColumn), Me.dtIMP_016.NoSoci_PagPerColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Prof_Tot_1() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.Prof_Tot_1Column), Me.dtIMP_016.Prof_Tot_1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Decimal)(Me(Me.dtIMP_016.Prof_Tot_1Column), value, Me.dtIMP_016.Prof_Tot_1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Prof_Tot_1(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.Prof_Tot_1Column), Me.dtIMP_016.Prof_Tot_1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Prof_PagPer() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.Prof_PagPerColumn), Me.dtIMP_016.Prof_PagPerColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Decimal)(Me(Me.dtIMP_016.Prof_PagPerColumn), value, Me.dtIMP_016.Prof_PagPerColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Prof_PagPer(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.Prof_PagPerColumn), Me.dtIMP_016.Prof_PagPerColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CoCoCo_Tot_1() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.CoCoCo_Tot_1Column), Me.dtIMP_016.CoCoCo_Tot_1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Decimal)(Me(Me.dtIMP_016.CoCoCo_Tot_1Column), value, Me.dtIMP_016.CoCoCo_Tot_1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CoCoCo_Tot_1(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.CoCoCo_Tot_1Column), Me.dtIMP_016.CoCoCo_Tot_1Column.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class
