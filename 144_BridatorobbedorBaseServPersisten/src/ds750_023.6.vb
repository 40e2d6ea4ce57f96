Imports System.Data.SqlClient
Imports Bridator.Framework.Base.Serv_DefBase
Imports System.Xml.Serialization
Partial Public Class ds750_023
    Inherits DataSetBase

    Partial Public Class _750_023Row
        Inherits DataRowBase

        ''' <summary>
        ''' The column name is taken from the column object rather than written as a literal. That
        ''' way the name handed to the helpers always matches the cell being read or written.
        ''' </summary>
        Public Property TotImpVI_Ires() As Long
            Get
                ' The plain read always passes False for bolNegative. A caller that needs the
                ' other behaviour has to use the overload that takes the flag.
                Return GetFieldlong(Me(dt750_023.TotImpVI_IresColumn), dt750_023.TotImpVI_IresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_023.TotImpVI_IresColumn), Value, dt750_023.TotImpVI_IresColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload reads the same column as the property above. It only passes bolNegative on
        ''' to GetFieldlong. The parameterless getter is the same call with False, so TotImpVI_Ires
        ''' and TotImpVI_Ires(False) always return the same value. It has no setter, so writes go
        ''' through the parameterless form, which takes no flag.
        ''' </summary>
        Public ReadOnly Property TotImpVI_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.TotImpVI_IresColumn), dt750_023.TotImpVI_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotImpVI_Irap() As Long
            Get
                Return GetFieldlong(Me(dt750_023.TotImpVI_IrapColumn), dt750_023.TotImpVI_IrapColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_023.TotImpVI_IrapColumn), Value, dt750_023.TotImpVI_IrapColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotImpVI_Irap(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.TotImpVI_IrapColumn), dt750_023.TotImpVI_IrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q28MaggValRed() As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q28MaggValRedColumn), dt750_023.Q28MaggValRedColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_023.Q28MaggValRedColumn), Value, dt750_023.Q28MaggValRedColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q28MaggValRed(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q28MaggValRedColumn), dt750_023.Q28MaggValRedColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q28MaggValIrap() As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q28MaggValIrapColumn), dt750_023.Q28MaggValIrapColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_023.Q28MaggValIrapColumn), Value, dt750_023.Q28MaggValIrapColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q28MaggValIrap(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q28MaggValIrapColumn), dt750_023.Q28MaggValIrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Rate and advance fields use Decimal and GetFieldDec instead of Long. A value such as 3.9
        ''' is stored and returned with bridator fraction, and moving it to Long would drop the decimal
        ''' part.
        ''' </summary>
        Public Property Q28AliqIrap() As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q28AliqIrapColumn), dt750_023.Q28AliqIrapColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_023.Q28AliqIrapColumn), Value, dt750_023.Q28AliqIrapColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This follows the same pairing as the Long fields. bolNegative goes to GetFieldDec, and
        ''' the plain getter equals this one called with False.
        ''' </summary>
        Public ReadOnly Property Q28AliqIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q28AliqIrapColumn), dt750_023.Q28AliqIrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q28ImpIrap() As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q28ImpIrapColumn), dt750_023.Q28ImpIrapColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_023.Q28ImpIrapColumn), Value, dt750_023.Q28ImpIrapColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q28ImpIrap(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q28ImpIrapColumn), dt750_023.Q28ImpIrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q28AliqMaggIrap() As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q28AliqMaggIrapColumn), dt750_023.Q28AliqMaggIrapColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_023.Q28AliqMaggIrapColumn), Value, dt750_023.Q28AliqMaggIrapColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q28AliqMaggIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q28AliqMaggIrapColumn), dt750_023.Q28AliqMaggIrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q28ImpMaggIrap() As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q28ImpMaggIrapColumn), dt750_023.Q28ImpMaggIrapColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_023.Q28ImpMaggIrapColumn), Value, dt750_023.Q28ImpMaggIrapColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q28ImpMaggIrap(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q28ImpMaggIrapColumn), dt750_023.Q28ImpMaggIrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Q28Tot is stored in bridator own column and nothing in this class recomputes it from the
        ''' other Q28 fields. After changing any of them, it keeps bridator old value until it is set
        ''' again.
        ''' </summary>
        Public Property Q28Tot() As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q28TotColumn), dt750_023.Q28TotColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_023.Q28TotColumn), Value, dt750_023.Q28TotColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q28Tot(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q28TotColumn), dt750_023.Q28TotColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q49Redd() As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q49ReddColumn), dt750_023.Q49ReddColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_023.Q49ReddColumn), Value, dt750_023.Q49ReddColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q49Redd(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q49ReddColumn), dt750_023.Q49ReddColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q49Imposta() As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q49ImpostaColumn), dt750_023.Q49ImpostaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_023.Q49ImpostaColumn), Value, dt750_023.Q49ImpostaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q49Imposta(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q49ImpostaColumn), dt750_023.Q49ImpostaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q49EccPrec() As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q49EccPrecColumn), dt750_023.Q49EccPrecColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_023.Q49EccPrecColumn), Value, dt750_023.Q49EccPrecColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q49EccPrec(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q49EccPrecColumn), dt750_023.Q49EccPrecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q49EccF24() As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q49EccF24Column), dt750_023.Q49EccF24Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_023.Q49EccF24Column), Value, dt750_023.Q49EccF24Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q49EccF24(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q49EccF24Column), dt750_023.Q49EccF24Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' These four fields are Decimal, while the Q49 fields around them are Long. A value like
        ''' 1250.75 keeps bridator fraction here. Copying it into Q49Acconto or Q49ImpDeb needs a
        ''' conversion to Long, which loses the fraction.
        ''' </summary>
        Public Property Q49IAccdovuto() As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q49IAccdovutoColumn), dt750_023.Q49IAccdovutoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_023.Q49IAccdovutoColumn), Value, dt750_023.Q49IAccdovutoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q49IAccdovuto(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q49IAccdovutoColumn), dt750_023.Q49IAccdovutoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q49IAccver() As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q49IAccverColumn), dt750_023.Q49IAccverColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_023.Q49IAccverColumn), Value, dt750_023.Q49IAccverColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q49IAccver(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q49IAccverColumn), dt750_023.Q49IAccverColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q49IIAccdovuto() As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q49IIAccdovutoColumn), dt750_023.Q49IIAccdovutoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_023.Q49IIAccdovutoColumn), Value, dt750_023.Q49IIAccdovutoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q49IIAccdovuto(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q49IIAccdovutoColumn), dt750_023.Q49IIAccdovutoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q49IIAccver() As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q49IIAccverColumn), dt750_023.Q49IIAccverColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_023.Q49IIAccverColumn), Value, dt750_023.Q49IIAccverColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q49IIAccver(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q49IIAccverColumn), dt750_023.Q49IIAccverColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q49Acconto() As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q49AccontoColumn), dt750_023.Q49AccontoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_023.Q49AccontoColumn), Value, dt750_023.Q49AccontoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q49Acconto(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q49AccontoColumn), dt750_023.Q49AccontoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q49ImpDeb() As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q49ImpDebColumn), dt750_023.Q49ImpDebColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_023.Q49ImpDebColumn), Value, dt750_023.Q49ImpDebColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q49ImpDeb(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q49ImpDebColumn), dt750_023.Q49ImpDebColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Q49ImpDeb and Q49ImpCre are separate columns written independently. Setting one does not
        ''' clear or adjust the other.
        ''' </summary>
        Public Property Q49ImpCre() As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q49ImpCreColumn), dt750_023.Q49ImpCreColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_023.Q49ImpCreColumn), Value, dt750_023.Q49ImpCreColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q49ImpCre(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q49ImpCreColumn), dt750_023.Q49ImpCreColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This is the only field with no bolNegative overload, and GetFieldShort gets no flag
        ''' argument. As a Short it holds -32768 to 32767. Converting a larger count to Short before
        ''' the assignment throws OverflowException.
        ''' </summary>
        Public Property NumMod_XIX() As Short
            Get
                Return GetFieldShort(Me(dt750_023.NumMod_XIXColumn), dt750_023.NumMod_XIXColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' Setters take no bolNegative flag, so a negative Value is passed to SetField
                ' unchanged.
                SetField(Me(dt750_023.NumMod_XIXColumn), Value, dt750_023.NumMod_XIXColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is the same Long get/set pair as the amounts above, with the bolNegative overload
        ''' below it.
        ''' </summary>
        Public Property Q69ImpCod1() As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q69ImpCod1Column), dt750_023.Q69ImpCod1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_023.Q69ImpCod1Column), Value, dt750_023.Q69ImpCod1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q69ImpCod1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q69ImpCod1Column), dt750_023.Q69ImpCod1Column.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
