Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraIMP_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _IMP_072Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Each amount comes as a pair. This read-write property always passes False as the
        ''' sign flag, and the ReadOnly overload below passes the caller's flag. Both name the
        ''' same column, so retargeting a field means changing both getters and the setter
        ''' together.
        ''' </summary>
        Public Overloads Property ReddPart_TOT() As Long
            Get
                ' Me.Item(column) hands GetFieldlong the raw cell as an Object. ADO.NET
                ' returns DBNull.Value there when the cell holds no value, and this getter
                ' does no check of bridator own before the call.
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.ReddPart_TOTColumn), Me.dtIMP_072.ReddPart_TOTColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                ' The new value, the current cell and the column name all go to SetField. No
                ' range or sign check is made here, so a negative Long reaches SetField
                ' unchanged.
                Me.SetField(Me.Item(Me.dtIMP_072.ReddPart_TOTColumn), Value, Me.dtIMP_072.ReddPart_TOTColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The overload is ReadOnly, so values are written only through the parameterless
        ''' property. ReddPart_TOT(False) reads exactly what ReddPart_TOT reads.
        ''' </summary>
        Public Overloads ReadOnly Property ReddPart_TOT(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.ReddPart_TOTColumn), Me.dtIMP_072.ReddPart_TOTColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' PerdPart_c1 and PerdPart_c2 are columns of their own beside PerdPart_TOT. Nothing in
        ''' this row ties them to the total.
        ''' </summary>
        Public Overloads Property PerdPart_c1() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.PerdPart_c1Column), Me.dtIMP_072.PerdPart_c1Column.ColumnName, False)
            End Get
            Set(Value As Long)
                Me.SetField(Me.Item(Me.dtIMP_072.PerdPart_c1Column), Value, Me.dtIMP_072.PerdPart_c1Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property PerdPart_c1(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.PerdPart_c1Column), Me.dtIMP_072.PerdPart_c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property PerdPart_c2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.PerdPart_c2Column), Me.dtIMP_072.PerdPart_c2Column.ColumnName, False)
            End Get
            Set(Value As Long)
                Me.SetField(Me.Item(Me.dtIMP_072.PerdPart_c2Column), Value, Me.dtIMP_072.PerdPart_c2Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property PerdPart_c2(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.PerdPart_c2Column), Me.dtIMP_072.PerdPart_c2Column.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' PerdPart_TOT is stored, not computed. Setting PerdPart_c1 to 100 and PerdPart_c2 to
        ''' 50 leaves it at whatever it held before, not 150.
        ''' </summary>
        Public Overloads Property PerdPart_TOT() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.PerdPart_TOTColumn), Me.dtIMP_072.PerdPart_TOTColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                Me.SetField(Me.Item(Me.dtIMP_072.PerdPart_TOTColumn), Value, Me.dtIMP_072.PerdPart_TOTColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property PerdPart_TOT(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.PerdPart_TOTColumn), Me.dtIMP_072.PerdPart_TOTColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' PerditeNoComp has no c1 or c2 parts in this row and is read and written only as a
        ''' single column.
        ''' </summary>
        Public Overloads Property PerditeNoComp() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.PerditeNoCompColumn), Me.dtIMP_072.PerditeNoCompColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                Me.SetField(Me.Item(Me.dtIMP_072.PerditeNoCompColumn), Value, Me.dtIMP_072.PerditeNoCompColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property PerditeNoComp(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.PerditeNoCompColumn), Me.dtIMP_072.PerditeNoCompColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Only the c2 column of ReddLordo appears in this row. Bridator getter and setter use
        ''' ReddLordo_c2Column alone.
        ''' </summary>
        Public Overloads Property ReddLordo_c2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.ReddLordo_c2Column), Me.dtIMP_072.ReddLordo_c2Column.ColumnName, False)
            End Get
            Set(Value As Long)
                Me.SetField(Me.Item(Me.dtIMP_072.ReddLordo_c2Column), Value, Me.dtIMP_072.ReddLordo_c2Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ReddLordo_c2(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.ReddLordo_c2Column), Me.dtIMP_072.ReddLordo_c2Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' ErogLib_c1 and ErogLib_c2 are independent Long columns. No total for them is kept in
        ''' this row.
        ''' </summary>
        Public Overloads Property ErogLib_c1() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.ErogLib_c1Column), Me.dtIMP_072.ErogLib_c1Column.ColumnName, False)
            End Get
            Set(Value As Long)
                Me.SetField(Me.Item(Me.dtIMP_072.ErogLib_c1Column), Value, Me.dtIMP_072.ErogLib_c1Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ErogLib_c1(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.ErogLib_c1Column), Me.dtIMP_072.ErogLib_c1Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Overloads Property ErogLib_c2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.ErogLib_c2Column), Me.dtIMP_072.ErogLib_c2Column.ColumnName, False)
            End Get
            Set(Value As Long)
                Me.SetField(Me.Item(Me.dtIMP_072.ErogLib_c2Column), Value, Me.dtIMP_072.ErogLib_c2Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ErogLib_c2(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.ErogLib_c2Column), Me.dtIMP_072.ErogLib_c2Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Reddito is stored like every other amount. It does not change when the partnership,
        ''' trust or ErogLib fields change.
        ''' </summary>
        Public Overloads Property Reddito() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.RedditoColumn), Me.dtIMP_072.RedditoColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                Me.SetField(Me.Item(Me.dtIMP_072.RedditoColumn), Value, Me.dtIMP_072.RedditoColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property Reddito(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.RedditoColumn), Me.dtIMP_072.RedditoColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The four withholding amounts RitPrecC1, RitProvC1, RitAttC1 and RitBonifici are
        ''' Decimal and go through GetFieldDec, while their companion TotRitenuteC1 is a Long.
        ''' Under Option Strict Off a Decimal assigned to TotRitenuteC1 compiles without an
        ''' explicit conversion. Visual Basic then rounds it half to even, so 12.5 becomes 12
        ''' and 13.5 becomes 14.
        ''' </summary>
        Public Overloads Property RitPrecC1() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtIMP_072.RitPrecC1Column), Me.dtIMP_072.RitPrecC1Column.ColumnName, False)
            End Get
            Set(Value As Decimal)
                Me.SetField(Me.Item(Me.dtIMP_072.RitPrecC1Column), Value, Me.dtIMP_072.RitPrecC1Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property RitPrecC1(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtIMP_072.RitPrecC1Column), Me.dtIMP_072.RitPrecC1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property RitProvC1() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtIMP_072.RitProvC1Column), Me.dtIMP_072.RitProvC1Column.ColumnName, False)
            End Get
            Set(Value As Decimal)
                Me.SetField(Me.Item(Me.dtIMP_072.RitProvC1Column), Value, Me.dtIMP_072.RitProvC1Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property RitProvC1(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtIMP_072.RitProvC1Column), Me.dtIMP_072.RitProvC1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property RitAttC1() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtIMP_072.RitAttC1Column), Me.dtIMP_072.RitAttC1Column.ColumnName, False)
            End Get
            Set(Value As Decimal)
                Me.SetField(Me.Item(Me.dtIMP_072.RitAttC1Column), Value, Me.dtIMP_072.RitAttC1Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property RitAttC1(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtIMP_072.RitAttC1Column), Me.dtIMP_072.RitAttC1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property RitBonifici() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtIMP_072.RitBonificiColumn), Me.dtIMP_072.RitBonificiColumn.ColumnName, False)
            End Get
            Set(Value As Decimal)
                Me.SetField(Me.Item(Me.dtIMP_072.RitBonificiColumn), Value, Me.dtIMP_072.RitBonificiColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property RitBonifici(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtIMP_072.RitBonificiColumn), Me.dtIMP_072.RitBonificiColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' TotRitenuteC1 is a stored column like the others. Setting any Rit field leaves it
        ''' unchanged, so whoever writes the withholdings must also write this total.
        ''' </summary>
        Public Overloads Property TotRitenuteC1() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.TotRitenuteC1Column), Me.dtIMP_072.TotRitenuteC1Column.ColumnName, False)
            End Get
            Set(Value As Long)
                Me.SetField(Me.Item(Me.dtIMP_072.TotRitenuteC1Column), Value, Me.dtIMP_072.TotRitenuteC1Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property TotRitenuteC1(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.TotRitenuteC1Column), Me.dtIMP_072.TotRitenuteC1Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The three ReddTrust columns are separate Long fields with no stored total in this
        ''' row. Any sum of them has to be formed by the caller.
        ''' </summary>
        Public Overloads Property ReddTrust_c1() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.ReddTrust_c1Column), Me.dtIMP_072.ReddTrust_c1Column.ColumnName, False)
            End Get
            Set(Value As Long)
                Me.SetField(Me.Item(Me.dtIMP_072.ReddTrust_c1Column), Value, Me.dtIMP_072.ReddTrust_c1Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ReddTrust_c1(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.ReddTrust_c1Column), Me.dtIMP_072.ReddTrust_c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property ReddTrust_c2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.ReddTrust_c2Column), Me.dtIMP_072.ReddTrust_c2Column.ColumnName, False)
            End Get
            Set(Value As Long)
                Me.SetField(Me.Item(Me.dtIMP_072.ReddTrust_c2Column), Value, Me.dtIMP_072.ReddTrust_c2Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ReddTrust_c2(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.ReddTrust_c2Column), Me.dtIMP_072.ReddTrust_c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property ReddTrust_c3() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.ReddTrust_c3Column), Me.dtIMP_072.ReddTrust_c3Column.ColumnName, False)
            End Get
            Set(Value As Long)
                Me.SetField(Me.Item(Me.dtIMP_072.ReddTrust_c3Column), Value, Me.dtIMP_072.ReddTrust_c3Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ReddTrust_c3(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.ReddTrust_c3Column), Me.dtIMP_072.ReddTrust_c3Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Situazione is the only field without a bolNegative overload. Bridator getter calls
        ''' GetFieldShort with no sign flag, so callers cannot ask for a sign-handled form of
        ''' this value.
        ''' </summary>
        Public Property Situazione() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dtIMP_072.SituazioneColumn), Me.dtIMP_072.SituazioneColumn.ColumnName)
            End Get
            Set(Value As Short)
                Me.SetField(Me.Item(Me.dtIMP_072.SituazioneColumn), Value, Me.dtIMP_072.SituazioneColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The four AV_ credit fields are whole amounts held as Long, unlike the Decimal
        ''' withholdings. Their bolNegative overloads pass the flag to GetFieldlong in the same
        ''' way as the income fields.
        ''' </summary>
        Public Overloads Property AV_CreFondC1() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.AV_CreFondC1Column), Me.dtIMP_072.AV_CreFondC1Column.ColumnName, False)
            End Get
            Set(Value As Long)
                Me.SetField(Me.Item(Me.dtIMP_072.AV_CreFondC1Column), Value, Me.dtIMP_072.AV_CreFondC1Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property AV_CreFondC1(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.AV_CreFondC1Column), Me.dtIMP_072.AV_CreFondC1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property AV_CreFondTrust() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.AV_CreFondTrustColumn), Me.dtIMP_072.AV_CreFondTrustColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                Me.SetField(Me.Item(Me.dtIMP_072.AV_CreFondTrustColumn), Value, Me.dtIMP_072.AV_CreFondTrustColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property AV_CreFondTrust(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.AV_CreFondTrustColumn), Me.dtIMP_072.AV_CreFondTrustColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The AV_CreEstero pair mirrors the AV_CreFond pair, with a C1 column and a Trust
        ''' column. Each of the four is written on bridator own.
        ''' </summary>
        Public Overloads Property AV_CreEsteroC1() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.AV_CreEsteroC1Column), Me.dtIMP_072.AV_CreEsteroC1Column.ColumnName, False)
            End Get
            Set(Value As Long)
                Me.SetField(Me.Item(Me.dtIMP_072.AV_CreEsteroC1Column), Value, Me.dtIMP_072.AV_CreEsteroC1Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property AV_CreEsteroC1(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.AV_CreEsteroC1Column), Me.dtIMP_072.AV_CreEsteroC1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property AV_CreEsteroTrust() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.AV_CreEsteroTrustColumn), Me.dtIMP_072.AV_CreEsteroTrustColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                Me.SetField(Me.Item(Me.dtIMP_072.AV_CreEsteroTrustColumn), Value, Me.dtIMP_072.AV_CreEsteroTrustColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property AV_CreEsteroTrust(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.AV_CreEsteroTrustColumn), Me.dtIMP_072.AV_CreEsteroTrustColumn.ColumnName, bolNegative)
            End Get
        End Property
    End Class

End Class
