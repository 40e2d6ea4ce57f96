Option Strict Off
Option Explicit On

Partial Public Class dsTraIMP_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

	Partial Public Class _IMP_035Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

		''' <summary>
		''' With Option Strict Off, any conversion from what the helpers return to Decimal or Short
		''' happens at run time. A type mismatch between a column and bridator property therefore shows
		''' up as a conversion error while running, not at compile time.
		''' </summary>
		Public Property Riasso_A_10Min1b() As Decimal
			Get
                ' The raw cell is read through the row indexer and handed to GetFieldDec as it is.
                ' A DBNull in the column is left to the base helper to deal with, since this
                ' getter makes no null check of bridator own.
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Riasso_A_10Min1bColumn), dtIMP_035.Riasso_A_10Min1bColumn.ColumnName, False)
			End Get
            Set(ByVal Value As Decimal)
                ' The setter has no sign option. A value read with bolNegative set and then
                ' written back is stored exactly as it was read, whatever GetFieldDec did to it.
                MyBase.SetField(Me(Me.dtIMP_035.Riasso_A_10Min1bColumn), Value, dtIMP_035.Riasso_A_10Min1bColumn.ColumnName)
            End Set
		End Property

		''' <summary>
		''' This overload is read-only, so every write goes through the parameterless property. Bridator
		''' only difference is that bolNegative is passed to GetFieldDec instead of a fixed False.
		''' Riasso_A_10Min1b is therefore the same as Riasso_A_10Min1b(False), and the same pairing
		''' holds for every Decimal amount in this row.
		''' </summary>
		Public ReadOnly Property Riasso_A_10Min1b(ByVal bolNegative As Boolean) As Decimal
			Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Riasso_A_10Min1bColumn), dtIMP_035.Riasso_A_10Min1bColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Calc flags are Short values read with GetFieldShort, which takes no sign argument. That
		''' is why the flags have no bolNegative overload, unlike the amounts.
		''' </summary>
		Public Property Calc_B_10_r2() As Short
			Get
                ' If a Short property's value goes past the Short range of -32768 to 32767, the
                ' failure happens when it is read here, not when the row is loaded.
                Return MyBase.GetFieldShort(Me(Me.dtIMP_035.Calc_B_10_r2Column), dtIMP_035.Calc_B_10_r2Column.ColumnName)
			End Get
            Set(ByVal Value As Short)
                ' Every write, like every read, passes the column name along with the cell. This
                ' gives the base helper the name of the field it is handling.
                MyBase.SetField(Me(Me.dtIMP_035.Calc_B_10_r2Column), Value, dtIMP_035.Calc_B_10_r2Column.ColumnName)
            End Set
		End Property

		Public Property Riasso_B_10Min1() As Decimal
			Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Riasso_B_10Min1Column), dtIMP_035.Riasso_B_10Min1Column.ColumnName, False)
			End Get
            Set(ByVal Value As Decimal)
                MyBase.SetField(Me(Me.dtIMP_035.Riasso_B_10Min1Column), Value, dtIMP_035.Riasso_B_10Min1Column.ColumnName)
            End Set
		End Property

		Public ReadOnly Property Riasso_B_10Min1(ByVal bolNegative As Boolean) As Decimal
			Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Riasso_B_10Min1Column), dtIMP_035.Riasso_B_10Min1Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property Calc_B_10_r3() As Short
			Get
                Return MyBase.GetFieldShort(Me(Me.dtIMP_035.Calc_B_10_r3Column), dtIMP_035.Calc_B_10_r3Column.ColumnName)
			End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Me(Me.dtIMP_035.Calc_B_10_r3Column), Value, dtIMP_035.Calc_B_10_r3Column.ColumnName)
            End Set
		End Property

		Public Property Riasso_B_10Min1b() As Decimal
			Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Riasso_B_10Min1bColumn), dtIMP_035.Riasso_B_10Min1bColumn.ColumnName, False)
			End Get
            Set(ByVal Value As Decimal)
                MyBase.SetField(Me(Me.dtIMP_035.Riasso_B_10Min1bColumn), Value, dtIMP_035.Riasso_B_10Min1bColumn.ColumnName)
            End Set
		End Property

		Public ReadOnly Property Riasso_B_10Min1b(ByVal bolNegative As Boolean) As Decimal
			Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Riasso_B_10Min1bColumn), dtIMP_035.Riasso_B_10Min1bColumn.ColumnName, bolNegative)
			End Get
		End Property

		Public Property Calc_C_10_r2() As Short
			Get
                Return MyBase.GetFieldShort(Me(Me.dtIMP_035.Calc_C_10_r2Column), dtIMP_035.Calc_C_10_r2Column.ColumnName)
			End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Me(Me.dtIMP_035.Calc_C_10_r2Column), Value, dtIMP_035.Calc_C_10_r2Column.ColumnName)
            End Set
		End Property

		Public Property Riasso_C_10Min1() As Decimal
			Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Riasso_C_10Min1Column), dtIMP_035.Riasso_C_10Min1Column.ColumnName, False)
			End Get
            Set(ByVal Value As Decimal)
                MyBase.SetField(Me(Me.dtIMP_035.Riasso_C_10Min1Column), Value, dtIMP_035.Riasso_C_10Min1Column.ColumnName)
            End Set
		End Property

		Public ReadOnly Property Riasso_C_10Min1(ByVal bolNegative As Boolean) As Decimal
			Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Riasso_C_10Min1Column), dtIMP_035.Riasso_C_10Min1Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property Calc_C_10_r3() As Short
			Get
                Return MyBase.GetFieldShort(Me(Me.dtIMP_035.Calc_C_10_r3Column), dtIMP_035.Calc_C_10_r3Column.ColumnName)
			End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Me(Me.dtIMP_035.Calc_C_10_r3Column), Value, dtIMP_035.Calc_C_10_r3Column.ColumnName)
            End Set
		End Property

		Public Property Riasso_C_10Min1b() As Decimal
			Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Riasso_C_10Min1bColumn), dtIMP_035.Riasso_C_10Min1bColumn.ColumnName, False)
			End Get
            Set(ByVal Value As Decimal)
                MyBase.SetField(Me(Me.dtIMP_035.Riasso_C_10Min1bColumn), Value, dtIMP_035.Riasso_C_10Min1bColumn.ColumnName)
            End Set
		End Property

		Public ReadOnly Property Riasso_C_10Min1b(ByVal bolNegative As Boolean) As Decimal
			Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Riasso_C_10Min1bColumn), dtIMP_035.Riasso_C_10Min1bColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Each field follows a fixed pattern. A Short flag has one read/write property. A Decimal
		''' amount has a read/write property plus a read-only bolNegative overload. Each accessor
		''' refers to a matching Column member on _IMP_035DataTable, so a new field here needs that
		''' column added to the table as well.
		''' </summary>
		Public Property Riasso_A_12_c1_Calc() As Short
			Get
                Return MyBase.GetFieldShort(Me(Me.dtIMP_035.Riasso_A_12_c1_CalcColumn), dtIMP_035.Riasso_A_12_c1_CalcColumn.ColumnName)
			End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Me(Me.dtIMP_035.Riasso_A_12_c1_CalcColumn), Value, dtIMP_035.Riasso_A_12_c1_CalcColumn.ColumnName)
            End Set
		End Property

		Public Property Riasso_A_12_c1() As Decimal
			Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Riasso_A_12_c1Column), dtIMP_035.Riasso_A_12_c1Column.ColumnName, False)
			End Get
            Set(ByVal Value As Decimal)
                MyBase.SetField(Me(Me.dtIMP_035.Riasso_A_12_c1Column), Value, dtIMP_035.Riasso_A_12_c1Column.ColumnName)
            End Set
		End Property

		Public ReadOnly Property Riasso_A_12_c1(ByVal bolNegative As Boolean) As Decimal
			Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Riasso_A_12_c1Column), dtIMP_035.Riasso_A_12_c1Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property Riasso_B_12_c1_Calc() As Short
			Get
                Return MyBase.GetFieldShort(Me(Me.dtIMP_035.Riasso_B_12_c1_CalcColumn), dtIMP_035.Riasso_B_12_c1_CalcColumn.ColumnName)
			End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Me(Me.dtIMP_035.Riasso_B_12_c1_CalcColumn), Value, dtIMP_035.Riasso_B_12_c1_CalcColumn.ColumnName)
            End Set
		End Property

		Public Property Riasso_B_12_c1() As Decimal
			Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Riasso_B_12_c1Column), dtIMP_035.Riasso_B_12_c1Column.ColumnName, False)
			End Get
            Set(ByVal Value As Decimal)
                MyBase.SetField(Me(Me.dtIMP_035.Riasso_B_12_c1Column), Value, dtIMP_035.Riasso_B_12_c1Column.ColumnName)
            End Set
		End Property

		Public ReadOnly Property Riasso_B_12_c1(ByVal bolNegative As Boolean) As Decimal
			Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Riasso_B_12_c1Column), dtIMP_035.Riasso_B_12_c1Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property Riasso_C_12_c1_Calc() As Short
			Get
                Return MyBase.GetFieldShort(Me(Me.dtIMP_035.Riasso_C_12_c1_CalcColumn), dtIMP_035.Riasso_C_12_c1_CalcColumn.ColumnName)
			End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Me(Me.dtIMP_035.Riasso_C_12_c1_CalcColumn), Value, dtIMP_035.Riasso_C_12_c1_CalcColumn.ColumnName)
            End Set
		End Property

		Public Property Riasso_C_12_c1() As Decimal
			Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Riasso_C_12_c1Column), dtIMP_035.Riasso_C_12_c1Column.ColumnName, False)
			End Get
            Set(ByVal Value As Decimal)
                MyBase.SetField(Me(Me.dtIMP_035.Riasso_C_12_c1Column), Value, dtIMP_035.Riasso_C_12_c1Column.ColumnName)
            End Set
		End Property

		Public ReadOnly Property Riasso_C_12_c1(ByVal bolNegative As Boolean) As Decimal
			Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Riasso_C_12_c1Column), dtIMP_035.Riasso_C_12_c1Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property Rias01_Calc_N() As Short
			Get
                Return MyBase.GetFieldShort(Me(Me.dtIMP_035.Rias01_Calc_NColumn), dtIMP_035.Rias01_Calc_NColumn.ColumnName)
			End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Me(Me.dtIMP_035.Rias01_Calc_NColumn), Value, dtIMP_035.Rias01_Calc_NColumn.ColumnName)
            End Set
		End Property

		Public Property Q_Rias01_N() As Decimal
			Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_Rias01_NColumn), dtIMP_035.Q_Rias01_NColumn.ColumnName, False)
			End Get
            Set(ByVal Value As Decimal)
                MyBase.SetField(Me(Me.dtIMP_035.Q_Rias01_NColumn), Value, dtIMP_035.Q_Rias01_NColumn.ColumnName)
            End Set
		End Property

		Public ReadOnly Property Q_Rias01_N(ByVal bolNegative As Boolean) As Decimal
			Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_Rias01_NColumn), dtIMP_035.Q_Rias01_NColumn.ColumnName, bolNegative)
			End Get
		End Property

		Public Property Q_Plus01_N() As Decimal
			Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_Plus01_NColumn), dtIMP_035.Q_Plus01_NColumn.ColumnName, False)
			End Get
            Set(ByVal Value As Decimal)
                MyBase.SetField(Me(Me.dtIMP_035.Q_Plus01_NColumn), Value, dtIMP_035.Q_Plus01_NColumn.ColumnName)
            End Set
		End Property

		Public ReadOnly Property Q_Plus01_N(ByVal bolNegative As Boolean) As Decimal
			Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_Plus01_NColumn), dtIMP_035.Q_Plus01_NColumn.ColumnName, bolNegative)
			End Get
		End Property

		Public Property Q_Minu01_N() As Decimal
			Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_Minu01_NColumn), dtIMP_035.Q_Minu01_NColumn.ColumnName, False)
			End Get
            Set(ByVal Value As Decimal)
                MyBase.SetField(Me(Me.dtIMP_035.Q_Minu01_NColumn), Value, dtIMP_035.Q_Minu01_NColumn.ColumnName)
            End Set
		End Property

		Public ReadOnly Property Q_Minu01_N(ByVal bolNegative As Boolean) As Decimal
			Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_Minu01_NColumn), dtIMP_035.Q_Minu01_NColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' This total is bridator own stored column. Nothing in this row works it out from Q_Minu01_N or
		''' any other field. It holds only what was last set or loaded.
		''' </summary>
		Public Property Q_Minu01Tot_N() As Decimal
			Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_Minu01Tot_NColumn), dtIMP_035.Q_Minu01Tot_NColumn.ColumnName, False)
			End Get
            Set(ByVal Value As Decimal)
                MyBase.SetField(Me(Me.dtIMP_035.Q_Minu01Tot_NColumn), Value, dtIMP_035.Q_Minu01Tot_NColumn.ColumnName)
            End Set
		End Property

		Public ReadOnly Property Q_Minu01Tot_N(ByVal bolNegative As Boolean) As Decimal
			Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_Minu01Tot_NColumn), dtIMP_035.Q_Minu01Tot_NColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' The 02 group repeats the flag, Rias, Plus and Minu columns of the 01 group, but this row
		''' has no total column for it.
		''' </summary>
		Public Property Rias02_Calc_N() As Short
			Get
                Return MyBase.GetFieldShort(Me(Me.dtIMP_035.Rias02_Calc_NColumn), dtIMP_035.Rias02_Calc_NColumn.ColumnName)
			End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Me(Me.dtIMP_035.Rias02_Calc_NColumn), Value, dtIMP_035.Rias02_Calc_NColumn.ColumnName)
            End Set
		End Property

		Public Property Q_Rias02_N() As Decimal
			Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_Rias02_NColumn), dtIMP_035.Q_Rias02_NColumn.ColumnName, False)
			End Get
            Set(ByVal Value As Decimal)
                MyBase.SetField(Me(Me.dtIMP_035.Q_Rias02_NColumn), Value, dtIMP_035.Q_Rias02_NColumn.ColumnName)
            End Set
		End Property

		Public ReadOnly Property Q_Rias02_N(ByVal bolNegative As Boolean) As Decimal
			Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_Rias02_NColumn), dtIMP_035.Q_Rias02_NColumn.ColumnName, bolNegative)
			End Get
		End Property

		Public Property Q_Plus02_N() As Decimal
			Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_Plus02_NColumn), dtIMP_035.Q_Plus02_NColumn.ColumnName, False)
			End Get
            Set(ByVal Value As Decimal)
                MyBase.SetField(Me(Me.dtIMP_035.Q_Plus02_NColumn), Value, dtIMP_035.Q_Plus02_NColumn.ColumnName)
            End Set
		End Property

		Public ReadOnly Property Q_Plus02_N(ByVal bolNegative As Boolean) As Decimal
			Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_Plus02_NColumn), dtIMP_035.Q_Plus02_NColumn.ColumnName, bolNegative)
			End Get
		End Property

		Public Property Q_Minu02_N() As Decimal
			Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_Minu02_NColumn), dtIMP_035.Q_Minu02_NColumn.ColumnName, False)
			End Get
            Set(ByVal Value As Decimal)
                MyBase.SetField(Me(Me.dtIMP_035.Q_Minu02_NColumn), Value, dtIMP_035.Q_Minu02_NColumn.ColumnName)
            End Set
		End Property

		Public ReadOnly Property Q_Minu02_N(ByVal bolNegative As Boolean) As Decimal
			Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_Minu02_NColumn), dtIMP_035.Q_Minu02_NColumn.ColumnName, bolNegative)
			End Get
		End Property

    End Class

End Class
