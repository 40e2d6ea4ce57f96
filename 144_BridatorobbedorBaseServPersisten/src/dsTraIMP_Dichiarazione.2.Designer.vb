Option Strict Off
Option Explicit On

Partial Public Class dsTraIMP_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _IMP_001Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dtIMP_001 As _IMP_001DataTable
        
        Public Overloads ReadOnly Property IRES_2_1(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_2_1Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_2_1Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
        Public Overloads Property IRES_2_2 As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_2_2Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_2_2Column.ColumnName, False)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_2_2Column
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.IRES_2_2Column.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property IRES_2_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_2_2Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_2_2Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
        Public Overloads Property IRES_2_3 As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_2_3Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_2_3Column.ColumnName, False)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_2_3Column
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.IRES_2_3Column.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property IRES_2_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_2_3Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_2_3Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
        Public Overloads Property IRES_2_4 As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_2_4Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_2_4Column.ColumnName, False)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_2_4Column
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.IRES_2_4Column.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property IRES_2_4(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_2_4Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_2_4Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
        Public Overloads Property IRES_2_5 As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_2_5Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_2_5Column.ColumnName, False)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_2_5Column
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.IRES_2_5Column.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property IRES_2_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_2_5Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_2_5Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
        Public Overloads Property IRES_2_6 As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_2_6Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_2_6Column.ColumnName, False)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_2_6Column
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.IRES_2_6Column.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property IRES_2_6(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_2_6Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_2_6Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
        Public Overloads Property IRES_1_1 As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_1_1Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_1_1Column.ColumnName, False)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_1_1Column
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.IRES_1_1Column.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property IRES_1_1(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_1_1Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_1_1Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
        Public Overloads Property IRES_1_2 As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_1_2Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_1_2Column.ColumnName, False)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_1_2Column
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.IRES_1_2Column.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property IRES_1_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_1_2Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_1_2Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
        Public Overloads Property IRES_1_3 As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_1_3Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_1_3Column.ColumnName, False)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_1_3Column
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.IRES_1_3Column.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property IRES_1_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_1_3Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_1_3Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
        Public Overloads Property IRES_1_4 As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_1_4Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_1_4Column.ColumnName, False)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_1_4Column
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.IRES_1_4Column.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property IRES_1_4(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_1_4Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_1_4Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
        Public Overloads Property IRES_1_5 As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_1_5Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_1_5Column.ColumnName, False)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_1_5Column
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.IRES_1_5Column.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property IRES_1_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_1_5Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_1_5Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
        Public Overloads Property IRES_1_6 As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_1_6Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_1_6Column.ColumnName, False)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_1_6Column
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.IRES_1_6Column.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property IRES_1_6(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_1_6Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_1_6Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
        Public Property CalcAliIrap As Short
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.CalcAliIrapColumn
                Dim objValue As Object = Me(objCol)
                Dim mValue As Short = MyBase.GetFieldShort(objValue, Me.dtIMP_001.CalcAliIrapColumn.ColumnName)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.CalcAliIrapColumn
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.CalcAliIrapColumn.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads Property Ali_2_1 As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_2_1Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.Ali_2_1Column.ColumnName, False)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_2_1Column
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.Ali_2_1Column.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property Ali_2_1(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_2_1Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.Ali_2_1Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
        Public Overloads Property Ali_2_2 As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_2_2Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.Ali_2_2Column.ColumnName, False)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_2_2Column
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.Ali_2_2Column.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property Ali_2_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_2_2Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.Ali_2_2Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
        Public Overloads Property Ali_2_3 As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_2_3Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.Ali_2_3Column.ColumnName, False)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_2_3Column
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.Ali_2_3Column.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property Ali_2_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_2_3Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.Ali_2_3Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
        Public Overloads Property Ali_2_4 As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_2_4Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.Ali_2_4Column.ColumnName, False)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_2_4Column
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.Ali_2_4Column.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property Ali_2_4(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_2_4Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.Ali_2_4Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
        Public Overloads Property Ali_2_5 As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_2_5Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.Ali_2_5Column.ColumnName, False)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_2_5Column
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.Ali_2_5Column.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property Ali_2_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_2_5Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.Ali_2_5Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
        Public Overloads Property Ali_2_6 As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_2_6Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.Ali_2_6Column.ColumnName, False)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_2_6Column
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.Ali_2_6Column.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property Ali_2_6(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_2_6Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.Ali_2_6Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
        Public Overloads Property Ali_1_1 As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_1_1Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.Ali_1_1Column.ColumnName, False)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_1_1Column
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.Ali_1_1Column.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property Ali_1_1(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_1_1Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.Ali_1_1Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
        Public Overloads Property Ali_1_2 As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_1_2Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.Ali_1_2Column.ColumnName, False)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_1_2Column
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.Ali_1_2Column.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property Ali_1_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_1_2Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.Ali_1_2Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
        Public Overloads Property Ali_1_3 As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_1_3Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.Ali_1_3Column.ColumnName, False)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_1_3Column
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.Ali_1_3Column.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property Ali_1_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_1_3Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.Ali_1_3Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
        Public Overloads Property Ali_1_4 As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_1_4Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.Ali_1_4Column.ColumnName, False)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_1_4Column
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.Ali_1_4Column.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property Ali_1_4(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_1_4Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.Ali_1_4Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
    End Class
    
End Class
