Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_184
    Inherits DataSetBase


  Partial Public Class _750_184Row
        Inherits DataRowBase

        ''' <summary>
        ''' Each accessor passes the same column twice, once as the row value and once for bridator
        ''' ColumnName. A property added or edited here must use one column in both places, or it
        ''' reads one field while naming another.
        ''' </summary>
        Public Property S402Ass_ImprUnica() As String
            Get
                Return GetFieldString(Me(dt750_184.S402Ass_ImprUnicaColumn), dt750_184.S402Ass_ImprUnicaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_184.S402Ass_ImprUnicaColumn), value, dt750_184.S402Ass_ImprUnicaColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The six VAT number fields are independent columns. Nothing here keeps them unique,
        ''' ordered or free of gaps, so a caller filling them in sequence must handle empty slots
        ''' and repeated values itself.
        ''' </summary>
        Public Property S402ParIva1() As String
            Get
                Return GetFieldString(Me(dt750_184.S402ParIva1Column), dt750_184.S402ParIva1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_184.S402ParIva1Column), value, dt750_184.S402ParIva1Column.ColumnName)
            End Set
        End Property

        Public Property S402ParIva2() As String
            Get
                Return GetFieldString(Me(dt750_184.S402ParIva2Column), dt750_184.S402ParIva2Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_184.S402ParIva2Column), value, dt750_184.S402ParIva2Column.ColumnName)
            End Set
        End Property

        Public Property S402ParIva3() As String
            Get
                Return GetFieldString(Me(dt750_184.S402ParIva3Column), dt750_184.S402ParIva3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_184.S402ParIva3Column), value, dt750_184.S402ParIva3Column.ColumnName)
            End Set
        End Property

        Public Property S402ParIva4() As String
            Get
                Return GetFieldString(Me(dt750_184.S402ParIva4Column), dt750_184.S402ParIva4Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_184.S402ParIva4Column), value, dt750_184.S402ParIva4Column.ColumnName)
            End Set
        End Property

        Public Property S402ParIva5() As String
            Get
                Return GetFieldString(Me(dt750_184.S402ParIva5Column), dt750_184.S402ParIva5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_184.S402ParIva5Column), value, dt750_184.S402ParIva5Column.ColumnName)
            End Set
        End Property

        Public Property S402ParIva6() As String
            Get
                Return GetFieldString(Me(dt750_184.S402ParIva6Column), dt750_184.S402ParIva6Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_184.S402ParIva6Column), value, dt750_184.S402ParIva6Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Short column. A caller holding an Integer or Long code must narrow it first, and values
        ''' outside -32768 to 32767 fail at that conversion instead of reaching the row.
        ''' </summary>
        Public Property S410Codice() As Short
            Get
                Return GetFieldShort(Me(dt750_184.S410CodiceColumn), dt750_184.S410CodiceColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dt750_184.S410CodiceColumn), value, dt750_184.S410CodiceColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' Amount columns come in pairs: this read-write property and a read-only overload of the
        ''' same name taking bolNegative. The parameterless getter is that overload with the flag
        ''' fixed to False, so S410Importo and S410Importo(False) always return the same value. The
        ''' setter takes no flag, so bolNegative only affects reads.
        ''' </summary>
        Public Property S410Importo() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S410ImportoColumn), dt750_184.S410ImportoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S410ImportoColumn), value, dt750_184.S410ImportoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' VB picks between the two S410Importo properties by argument count; a caller that needs
        ''' the other negative handling must use this form explicitly, and all writes still go
        ''' through the parameterless property.
        ''' </summary>
        Public ReadOnly Property S410Importo(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S410ImportoColumn), dt750_184.S410ImportoColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' S411c1, S411c2, S411c3 and S411 are four stored columns. This row does not compute S411
        ''' from the three parts, so changing a part leaves S411 as it was; keeping them consistent
        ''' is up to the caller.
        ''' </summary>
        Public Property S411c1() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S411c1Column), dt750_184.S411c1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S411c1Column), value, dt750_184.S411c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S411c1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S411c1Column), dt750_184.S411c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S411c2() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S411c2Column), dt750_184.S411c2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S411c2Column), value, dt750_184.S411c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S411c2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S411c2Column), dt750_184.S411c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S411c3() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S411c3Column), dt750_184.S411c3Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S411c3Column), value, dt750_184.S411c3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S411c3(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S411c3Column), dt750_184.S411c3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S411() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S411Column), dt750_184.S411Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S411Column), value, dt750_184.S411Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S411(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S411Column), dt750_184.S411Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Text field stored among amount columns; it goes through GetFieldString, so it is not
        ''' subject to the bolNegative handling the amounts have.
        ''' </summary>
        Public Property S490() As String
            Get
                Return GetFieldString(Me(dt750_184.S490Column), dt750_184.S490Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_184.S490Column), value, dt750_184.S490Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' S493c1 to S493c3 are likewise read and written one by one, with no total or cross-check
        ''' kept here.
        ''' </summary>
        Public Property S493c1() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S493c1Column), dt750_184.S493c1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S493c1Column), value, dt750_184.S493c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S493c1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S493c1Column), dt750_184.S493c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S493c2() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S493c2Column), dt750_184.S493c2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S493c2Column), value, dt750_184.S493c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S493c2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S493c2Column), dt750_184.S493c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S493c3() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S493c3Column), dt750_184.S493c3Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S493c3Column), value, dt750_184.S493c3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S493c3(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S493c3Column), dt750_184.S493c3Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The S530 cost categories and the S531 ones further down are parallel columns with no
        ''' totals held in this row. S531 exposes only Beni, Personale and Ammortamenti, so code
        ''' that walks both groups together cannot assume the same set of fields.
        ''' </summary>
        Public Property S530Beni() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S530BeniColumn), dt750_184.S530BeniColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S530BeniColumn), value, dt750_184.S530BeniColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S530Beni(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S530BeniColumn), dt750_184.S530BeniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S530Personale() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S530PersonaleColumn), dt750_184.S530PersonaleColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S530PersonaleColumn), value, dt750_184.S530PersonaleColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S530Personale(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S530PersonaleColumn), dt750_184.S530PersonaleColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S530Ammortamenti() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S530AmmortamentiColumn), dt750_184.S530AmmortamentiColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S530AmmortamentiColumn), value, dt750_184.S530AmmortamentiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S530Ammortamenti(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S530AmmortamentiColumn), dt750_184.S530AmmortamentiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S530AltriCosti() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S530AltriCostiColumn), dt750_184.S530AltriCostiColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S530AltriCostiColumn), value, dt750_184.S530AltriCostiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S530AltriCosti(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S530AltriCostiColumn), dt750_184.S530AltriCostiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S530CostiExtra() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S530CostiExtraColumn), dt750_184.S530CostiExtraColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S530CostiExtraColumn), value, dt750_184.S530CostiExtraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S530CostiExtra(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S530CostiExtraColumn), dt750_184.S530CostiExtraColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Supplier tax code kept as text; this property adds no format or length check of bridator own
        ''' beyond what SetField does.
        ''' </summary>
        Public Property S530CodFisForn() As String
            Get
                Return GetFieldString(Me(dt750_184.S530CodFisFornColumn), dt750_184.S530CodFisFornColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_184.S530CodFisFornColumn), value, dt750_184.S530CodFisFornColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Text field read and written as given, with no read-only variant, unlike the amount
        ''' columns around it.
        ''' </summary>
        Public Property S530Comma10b() As String
            Get
                Return GetFieldString(Me(dt750_184.S530Comma10bColumn), dt750_184.S530Comma10bColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_184.S530Comma10bColumn), value, dt750_184.S530Comma10bColumn.ColumnName)
            End Set
        End Property

        Public Property S531Beni() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S531BeniColumn), dt750_184.S531BeniColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S531BeniColumn), value, dt750_184.S531BeniColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S531Beni(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S531BeniColumn), dt750_184.S531BeniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S531Personale() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S531PersonaleColumn), dt750_184.S531PersonaleColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S531PersonaleColumn), value, dt750_184.S531PersonaleColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S531Personale(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S531PersonaleColumn), dt750_184.S531PersonaleColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S531Ammortamenti() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S531AmmortamentiColumn), dt750_184.S531AmmortamentiColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S531AmmortamentiColumn), value, dt750_184.S531AmmortamentiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S531Ammortamenti(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S531AmmortamentiColumn), dt750_184.S531AmmortamentiColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class
End Class
