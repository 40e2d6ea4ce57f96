Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
	
	'''<summary>
	'''Represents strongly named DataRow class.
	'''</summary>
	Partial Public Class _BIL_088Row
		Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
		
        ''' <summary>
        ''' Each accessor pairs a column object with that same column's ColumnName in both the
        ''' getter and the setter. When adding or copying an accessor, keep all four references on
        ''' one column, or the value of one column is handled under the name of another.
        ''' </summary>
        Public Property MessaggiCons() As Short
            Get
                ' The column name comes from the column object rather than a string literal, so
                ' renaming the column in the table definition keeps this accessor consistent
                ' without editing it.
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_088.MessaggiConsColumn), Me.dtBIL_088.MessaggiConsColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' The setter reads the column's current value first and passes it to SetField
                ' along with the new one. A row whose current value cannot be read therefore
                ' cannot be written through these properties either.
                Me.SetField(MyBase.Item(Me.dtBIL_088.MessaggiConsColumn), value, Me.dtBIL_088.MessaggiConsColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Every column here is exposed as a Short, so the properties accept only -32768 through
        ''' 32767. With the default integer overflow checks and Option Strict off, passing an
        ''' Integer such as 40000 converts at the call site and throws OverflowException before the
        ''' setter runs.
        ''' </summary>
        Public Property MetodoRendicontoCon() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_088.MetodoRendicontoConColumn), Me.dtBIL_088.MetodoRendicontoConColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(MyBase.Item(Me.dtBIL_088.MetodoRendicontoConColumn), value, Me.dtBIL_088.MetodoRendicontoConColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This column's suffix does not follow the B-numbered pattern of the flags below. It has
        ''' bridator own column and is not part of either numbered series.
        ''' </summary>
        Public Property Erro_661() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_088.Erro_661Column), Me.dtBIL_088.Erro_661Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(MyBase.Item(Me.dtBIL_088.Erro_661Column), value, Me.dtBIL_088.Erro_661Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Erro_B01 through Erro_B20 are separate columns, each read and written on bridator own.
        ''' Nothing in these accessors keeps them in step with one another or with MessaggiCons.
        ''' </summary>
        Public Property Erro_B01() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_088.Erro_B01Column), Me.dtBIL_088.Erro_B01Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(MyBase.Item(Me.dtBIL_088.Erro_B01Column), value, Me.dtBIL_088.Erro_B01Column.ColumnName)
            End Set
        End Property

        Public Property Erro_B02() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_088.Erro_B02Column), Me.dtBIL_088.Erro_B02Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(MyBase.Item(Me.dtBIL_088.Erro_B02Column), value, Me.dtBIL_088.Erro_B02Column.ColumnName)
            End Set
        End Property

        Public Property Erro_B03() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_088.Erro_B03Column), Me.dtBIL_088.Erro_B03Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(MyBase.Item(Me.dtBIL_088.Erro_B03Column), value, Me.dtBIL_088.Erro_B03Column.ColumnName)
            End Set
        End Property

        Public Property Erro_B04() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_088.Erro_B04Column), Me.dtBIL_088.Erro_B04Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(MyBase.Item(Me.dtBIL_088.Erro_B04Column), value, Me.dtBIL_088.Erro_B04Column.ColumnName)
            End Set
        End Property

        Public Property Erro_B05() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_088.Erro_B05Column), Me.dtBIL_088.Erro_B05Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(MyBase.Item(Me.dtBIL_088.Erro_B05Column), value, Me.dtBIL_088.Erro_B05Column.ColumnName)
            End Set
        End Property

        Public Property Erro_B06() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_088.Erro_B06Column), Me.dtBIL_088.Erro_B06Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(MyBase.Item(Me.dtBIL_088.Erro_B06Column), value, Me.dtBIL_088.Erro_B06Column.ColumnName)
            End Set
        End Property

        Public Property Erro_B07() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_088.Erro_B07Column), Me.dtBIL_088.Erro_B07Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(MyBase.Item(Me.dtBIL_088.Erro_B07Column), value, Me.dtBIL_088.Erro_B07Column.ColumnName)
            End Set
        End Property

        Public Property Erro_B08() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_088.Erro_B08Column), Me.dtBIL_088.Erro_B08Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(MyBase.Item(Me.dtBIL_088.Erro_B08Column), value, Me.dtBIL_088.Erro_B08Column.ColumnName)
            End Set
        End Property

        Public Property Erro_B09() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_088.Erro_B09Column), Me.dtBIL_088.Erro_B09Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(MyBase.Item(Me.dtBIL_088.Erro_B09Column), value, Me.dtBIL_088.Erro_B09Column.ColumnName)
            End Set
        End Property

        Public Property Erro_B10() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_088.Erro_B10Column), Me.dtBIL_088.Erro_B10Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(MyBase.Item(Me.dtBIL_088.Erro_B10Column), value, Me.dtBIL_088.Erro_B10Column.ColumnName)
            End Set
        End Property

        Public Property Erro_B11() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_088.Erro_B11Column), Me.dtBIL_088.Erro_B11Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(MyBase.Item(Me.dtBIL_088.Erro_B11Column), value, Me.dtBIL_088.Erro_B11Column.ColumnName)
            End Set
        End Property

        Public Property Erro_B12() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_088.Erro_B12Column), Me.dtBIL_088.Erro_B12Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(MyBase.Item(Me.dtBIL_088.Erro_B12Column), value, Me.dtBIL_088.Erro_B12Column.ColumnName)
            End Set
        End Property

        Public Property Erro_B13() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_088.Erro_B13Column), Me.dtBIL_088.Erro_B13Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(MyBase.Item(Me.dtBIL_088.Erro_B13Column), value, Me.dtBIL_088.Erro_B13Column.ColumnName)
            End Set
        End Property

        Public Property Erro_B14() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_088.Erro_B14Column), Me.dtBIL_088.Erro_B14Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(MyBase.Item(Me.dtBIL_088.Erro_B14Column), value, Me.dtBIL_088.Erro_B14Column.ColumnName)
            End Set
        End Property

        Public Property Erro_B15() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_088.Erro_B15Column), Me.dtBIL_088.Erro_B15Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(MyBase.Item(Me.dtBIL_088.Erro_B15Column), value, Me.dtBIL_088.Erro_B15Column.ColumnName)
            End Set
        End Property

        Public Property Erro_B16() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_088.Erro_B16Column), Me.dtBIL_088.Erro_B16Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(MyBase.Item(Me.dtBIL_088.Erro_B16Column), value, Me.dtBIL_088.Erro_B16Column.ColumnName)
            End Set
        End Property

        Public Property Erro_B17() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_088.Erro_B17Column), Me.dtBIL_088.Erro_B17Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(MyBase.Item(Me.dtBIL_088.Erro_B17Column), value, Me.dtBIL_088.Erro_B17Column.ColumnName)
            End Set
        End Property

        Public Property Erro_B18() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_088.Erro_B18Column), Me.dtBIL_088.Erro_B18Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(MyBase.Item(Me.dtBIL_088.Erro_B18Column), value, Me.dtBIL_088.Erro_B18Column.ColumnName)
            End Set
        End Property

        Public Property Erro_B19() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_088.Erro_B19Column), Me.dtBIL_088.Erro_B19Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(MyBase.Item(Me.dtBIL_088.Erro_B19Column), value, Me.dtBIL_088.Erro_B19Column.ColumnName)
            End Set
        End Property

        Public Property Erro_B20() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_088.Erro_B20Column), Me.dtBIL_088.Erro_B20Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(MyBase.Item(Me.dtBIL_088.Erro_B20Column), value, Me.dtBIL_088.Erro_B20Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The ErroC_ series runs only from B01 to B13, while the Erro_ series reaches B20. Code
        ''' that walks both series by number must stop at B13 for this one.
        ''' </summary>
        Public Property ErroC_B01() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_088.ErroC_B01Column), Me.dtBIL_088.ErroC_B01Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(MyBase.Item(Me.dtBIL_088.ErroC_B01Column), value, Me.dtBIL_088.ErroC_B01Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_B02() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_088.ErroC_B02Column), Me.dtBIL_088.ErroC_B02Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(MyBase.Item(Me.dtBIL_088.ErroC_B02Column), value, Me.dtBIL_088.ErroC_B02Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_B03() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_088.ErroC_B03Column), Me.dtBIL_088.ErroC_B03Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(MyBase.Item(Me.dtBIL_088.ErroC_B03Column), value, Me.dtBIL_088.ErroC_B03Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_B04() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_088.ErroC_B04Column), Me.dtBIL_088.ErroC_B04Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(MyBase.Item(Me.dtBIL_088.ErroC_B04Column), value, Me.dtBIL_088.ErroC_B04Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_B05() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_088.ErroC_B05Column), Me.dtBIL_088.ErroC_B05Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(MyBase.Item(Me.dtBIL_088.ErroC_B05Column), value, Me.dtBIL_088.ErroC_B05Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_B06() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_088.ErroC_B06Column), Me.dtBIL_088.ErroC_B06Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(MyBase.Item(Me.dtBIL_088.ErroC_B06Column), value, Me.dtBIL_088.ErroC_B06Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_B07() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_088.ErroC_B07Column), Me.dtBIL_088.ErroC_B07Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(MyBase.Item(Me.dtBIL_088.ErroC_B07Column), value, Me.dtBIL_088.ErroC_B07Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_B08() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_088.ErroC_B08Column), Me.dtBIL_088.ErroC_B08Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(MyBase.Item(Me.dtBIL_088.ErroC_B08Column), value, Me.dtBIL_088.ErroC_B08Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_B09() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_088.ErroC_B09Column), Me.dtBIL_088.ErroC_B09Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(MyBase.Item(Me.dtBIL_088.ErroC_B09Column), value, Me.dtBIL_088.ErroC_B09Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_B10() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_088.ErroC_B10Column), Me.dtBIL_088.ErroC_B10Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(MyBase.Item(Me.dtBIL_088.ErroC_B10Column), value, Me.dtBIL_088.ErroC_B10Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_B11() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_088.ErroC_B11Column), Me.dtBIL_088.ErroC_B11Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(MyBase.Item(Me.dtBIL_088.ErroC_B11Column), value, Me.dtBIL_088.ErroC_B11Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_B12() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_088.ErroC_B12Column), Me.dtBIL_088.ErroC_B12Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(MyBase.Item(Me.dtBIL_088.ErroC_B12Column), value, Me.dtBIL_088.ErroC_B12Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_B13() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_088.ErroC_B13Column), Me.dtBIL_088.ErroC_B13Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(MyBase.Item(Me.dtBIL_088.ErroC_B13Column), value, Me.dtBIL_088.ErroC_B13Column.ColumnName)
            End Set
        End Property

    End Class

End Class
