Option Strict Off
Option Explicit On

Partial Public Class ds750_Obbligatori
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    
    Partial Public Class _750_027Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase


		''' <summary>
		''' N17c1 is declared here only in this flagged, read-only form, so it cannot be assigned
		''' through this row. The flag goes unchanged to GetFieldlong, which decides how the sign is
		''' applied.
		''' </summary>
		Public ReadOnly Property N17c1(ByVal bolNegative As Boolean) As Long
			Get
				' The cell is looked up by bridator DataColumn object, not by a name string or an
				' index. The column name goes to the helper as a separate argument.
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c1Column), Me.dt750_027.N17c1Column.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' N17c2 to N17c23 each come as a pair: a read/write property and a read-only overload that
		''' takes bolNegative. VB chooses between them by argument count, so N17c2 and N17c2(True)
		''' are different calls.
		''' </summary>
		Public Property N17c2() As Long
			Get
				' The plain getter always passes False, so it returns the same as the flagged
				' overload called with False.
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c2Column), Me.dt750_027.N17c2Column.ColumnName, False)
			End Get
			Set
				' All columns write through the shared base SetField, so the write logic lives in
				' one place. The column name is passed alongside the cell value.
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c2Column), value, Me.dt750_027.N17c2Column.ColumnName)
			End Set
		End Property

		''' <summary>
		''' This overload is read-only. No setter takes the flag, so a value read with True has to
		''' be written back through the plain property.
		''' </summary>
		Public ReadOnly Property N17c2(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c2Column), Me.dt750_027.N17c2Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property N17c3() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c3Column), Me.dt750_027.N17c3Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c3Column), value, Me.dt750_027.N17c3Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property N17c3(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c3Column), Me.dt750_027.N17c3Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property N17c4() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c4Column), Me.dt750_027.N17c4Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c4Column), value, Me.dt750_027.N17c4Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property N17c4(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c4Column), Me.dt750_027.N17c4Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property N17c5() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c5Column), Me.dt750_027.N17c5Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c5Column), value, Me.dt750_027.N17c5Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property N17c5(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c5Column), Me.dt750_027.N17c5Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property N17c6() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c6Column), Me.dt750_027.N17c6Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c6Column), value, Me.dt750_027.N17c6Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property N17c6(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c6Column), Me.dt750_027.N17c6Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property N17c7() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c7Column), Me.dt750_027.N17c7Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c7Column), value, Me.dt750_027.N17c7Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property N17c7(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c7Column), Me.dt750_027.N17c7Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property N17c8() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c8Column), Me.dt750_027.N17c8Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c8Column), value, Me.dt750_027.N17c8Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property N17c8(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c8Column), Me.dt750_027.N17c8Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property N17c9() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c9Column), Me.dt750_027.N17c9Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c9Column), value, Me.dt750_027.N17c9Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property N17c9(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c9Column), Me.dt750_027.N17c9Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property N17c10() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c10Column), Me.dt750_027.N17c10Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c10Column), value, Me.dt750_027.N17c10Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property N17c10(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c10Column), Me.dt750_027.N17c10Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property N17c11() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c11Column), Me.dt750_027.N17c11Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c11Column), value, Me.dt750_027.N17c11Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property N17c11(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c11Column), Me.dt750_027.N17c11Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property N17c12() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c12Column), Me.dt750_027.N17c12Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c12Column), value, Me.dt750_027.N17c12Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property N17c12(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c12Column), Me.dt750_027.N17c12Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property N17c13() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c13Column), Me.dt750_027.N17c13Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c13Column), value, Me.dt750_027.N17c13Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property N17c13(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c13Column), Me.dt750_027.N17c13Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property N17c14() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c14Column), Me.dt750_027.N17c14Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c14Column), value, Me.dt750_027.N17c14Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property N17c14(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c14Column), Me.dt750_027.N17c14Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property N17c15() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c15Column), Me.dt750_027.N17c15Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c15Column), value, Me.dt750_027.N17c15Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property N17c15(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c15Column), Me.dt750_027.N17c15Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property N17c16() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c16Column), Me.dt750_027.N17c16Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c16Column), value, Me.dt750_027.N17c16Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property N17c16(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c16Column), Me.dt750_027.N17c16Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property N17c17() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c17Column), Me.dt750_027.N17c17Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c17Column), value, Me.dt750_027.N17c17Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property N17c17(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c17Column), Me.dt750_027.N17c17Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property N17c18() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c18Column), Me.dt750_027.N17c18Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c18Column), value, Me.dt750_027.N17c18Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property N17c18(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c18Column), Me.dt750_027.N17c18Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property N17c19() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c19Column), Me.dt750_027.N17c19Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c19Column), value, Me.dt750_027.N17c19Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property N17c19(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c19Column), Me.dt750_027.N17c19Column.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' This counter differs from the numbered columns. It is a Short, it is read with
		''' GetFieldShort, and it has no sign-flag overload. It sits between N17c19 and N17c20 only
		''' in declaration order; nothing here links that position to the column order.
		''' </summary>
		Public Property NumModRN17_11_19A() As Short
			Get
				' No sign flag is passed here. GetFieldShort takes only the cell and the column
				' name.
				Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_027.NumModRN17_11_19AColumn), Me.dt750_027.NumModRN17_11_19AColumn.ColumnName)
			End Get
			Set
				' The property is typed Short. A Long outside -32768 to 32767 assigned to it fails
				' with an overflow while the caller's value is converted, before SetField runs.
				MyBase.SetField(MyBase.Item(Me.dt750_027.NumModRN17_11_19AColumn), value, Me.dt750_027.NumModRN17_11_19AColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' The numbered pattern resumes after the counter column. N17c20 has the same plain and
		''' flagged pair as N17c2 to N17c19.
		''' </summary>
		Public Property N17c20() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c20Column), Me.dt750_027.N17c20Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c20Column), value, Me.dt750_027.N17c20Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property N17c20(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c20Column), Me.dt750_027.N17c20Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property N17c21() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c21Column), Me.dt750_027.N17c21Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c21Column), value, Me.dt750_027.N17c21Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property N17c21(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c21Column), Me.dt750_027.N17c21Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property N17c22() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c22Column), Me.dt750_027.N17c22Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c22Column), value, Me.dt750_027.N17c22Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property N17c22(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c22Column), Me.dt750_027.N17c22Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property N17c23() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c23Column), Me.dt750_027.N17c23Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c23Column), value, Me.dt750_027.N17c23Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property N17c23(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c23Column), Me.dt750_027.N17c23Column.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' N17c24 is the last numbered column. Unlike N17c2 to N17c23, it has no flagged read
		''' overload here, so only the getter that passes False exists for it.
		''' </summary>
		Public Property N17c24() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c24Column), Me.dt750_027.N17c24Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c24Column), value, Me.dt750_027.N17c24Column.ColumnName)
			End Set
		End Property

    End Class
    
End Class
