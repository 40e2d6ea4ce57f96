Option Explicit On
Option Strict On
Imports System
Imports Bridator.Framework.Base.Serv_DefBase
Imports System.Data.SqlTypes
Imports System.Data.OleDb
Imports Bridator.Framework.Base.common

Partial Public Class ds750_184
    Inherits DataSetBase

    Partial Public Class _750_184Row
        Inherits DataRowBase



        ''' <summary>
        ''' Short fields have no bolNegative overload. GetFieldShort receives only the cell and the
        ''' column name, so no sign option exists for them here.
        ''' </summary>
        Public Property S122InvDiretto() As Short
            Get
                ' The row does no conversion or checking of bridator own. Both the current cell value
                ' and the column name go to the base helper, so whatever comes back for an empty
                ' cell is decided there, not in this class.
                Return Me.GetFieldShort(Me(dt750_184.S122InvDirettoColumn), dt750_184.S122InvDirettoColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' The value is passed through unchanged together with the column name. This class
                ' applies no range, sign or format check before SetField.
                Me.SetField(Me(dt750_184.S122InvDirettoColumn), Value, dt750_184.S122InvDirettoColumn.ColumnName)
            End Set
        End Property
        Public Property S122TipoStartUp() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_184.S122TipoStartUpColumn), dt750_184.S122TipoStartUpColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(dt750_184.S122TipoStartUpColumn), Value, dt750_184.S122TipoStartUpColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' String field read and written through GetFieldString and SetField as given. No length or
        ''' content rule is applied in this class.
        ''' </summary>
        Public Property S122Trasparenza() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S122TrasparenzaColumn), dt750_184.S122TrasparenzaColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S122TrasparenzaColumn), Value, dt750_184.S122TrasparenzaColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Amount field. The plain getter always passes False as the negative flag, so
        ''' S122Investimento and S122Investimento(False) return the same value.
        ''' </summary>
        Public Property S122Investimento() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S122InvestimentoColumn), dt750_184.S122InvestimentoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_184.S122InvestimentoColumn), Value, dt750_184.S122InvestimentoColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' ReadOnly overload that hands the caller's flag to GetFieldLong unchanged. It has no
        ''' setter, so every write goes through the parameterless S122Investimento, whatever flag
        ''' the value is later read with.
        ''' </summary>
        Public ReadOnly Property S122Investimento(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S122InvestimentoColumn), dt750_184.S122InvestimentoColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Follows the S122Investimento pattern. The plain getter reads with the flag False, and
        ''' writes go only through this property.
        ''' </summary>
        Public Property S122Detrazione() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S122DetrazioneColumn), dt750_184.S122DetrazioneColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_184.S122DetrazioneColumn), Value, dt750_184.S122DetrazioneColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S122Detrazione(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S122DetrazioneColumn), dt750_184.S122DetrazioneColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' S123 repeats the S122 fields and adds CodFis and IdEst ahead of them. Like-named fields
        ''' in the two groups use the same type and helper, and a change to one should be mirrored
        ''' in the other.
        ''' </summary>
        Public Property S123CodFis() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S123CodFisColumn), dt750_184.S123CodFisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S123CodFisColumn), Value, dt750_184.S123CodFisColumn.ColumnName)
            End Set
        End Property
        Public Property S123IdEst() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S123IdEstColumn), dt750_184.S123IdEstColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S123IdEstColumn), Value, dt750_184.S123IdEstColumn.ColumnName)
            End Set
        End Property
        Public Property S123InvDiretto() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_184.S123InvDirettoColumn), dt750_184.S123InvDirettoColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(dt750_184.S123InvDirettoColumn), Value, dt750_184.S123InvDirettoColumn.ColumnName)
            End Set
        End Property
        Public Property S123TipoStartUp() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_184.S123TipoStartUpColumn), dt750_184.S123TipoStartUpColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(dt750_184.S123TipoStartUpColumn), Value, dt750_184.S123TipoStartUpColumn.ColumnName)
            End Set
        End Property
        Public Property S123Trasparenza() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S123TrasparenzaColumn), dt750_184.S123TrasparenzaColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S123TrasparenzaColumn), Value, dt750_184.S123TrasparenzaColumn.ColumnName)
            End Set
        End Property
        Public Property S123Investimento() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S123InvestimentoColumn), dt750_184.S123InvestimentoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_184.S123InvestimentoColumn), Value, dt750_184.S123InvestimentoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S123Investimento(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S123InvestimentoColumn), dt750_184.S123InvestimentoColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S123Detrazione() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S123DetrazioneColumn), dt750_184.S123DetrazioneColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_184.S123DetrazioneColumn), Value, dt750_184.S123DetrazioneColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S123Detrazione(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S123DetrazioneColumn), dt750_184.S123DetrazioneColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' S124 is a single amount with no companion fields in this row. It still follows the plain
        ''' getter plus flagged read-only overload pattern.
        ''' </summary>
        Public Property S124() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S124Column), dt750_184.S124Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_184.S124Column), Value, dt750_184.S124Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S124(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S124Column), dt750_184.S124Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' S130, S131 and S132 each expose the same six fields with the same types: code, period,
        ''' count, two amounts and CodFis. A change to one group's accessors normally has to be
        ''' repeated in the other two.
        ''' </summary>
        Public Property S130CodZFU() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S130CodZFUColumn), dt750_184.S130CodZFUColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S130CodZFUColumn), Value, dt750_184.S130CodZFUColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Like the other Short fields, PerImp and Dip are read with no sign flag. Only the Long
        ''' amounts offer the bolNegative variant.
        ''' </summary>
        Public Property S130PerImp() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_184.S130PerImpColumn), dt750_184.S130PerImpColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(dt750_184.S130PerImpColumn), Value, dt750_184.S130PerImpColumn.ColumnName)
            End Set
        End Property
        Public Property S130Dip() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_184.S130DipColumn), dt750_184.S130DipColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(dt750_184.S130DipColumn), Value, dt750_184.S130DipColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' ReddZFU and ReddFruito are separate columns. Nothing in this row links them or checks
        ''' one against the other, so any limit between the two amounts must be enforced by the
        ''' caller.
        ''' </summary>
        Public Property S130ReddZFU() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S130ReddZFUColumn), dt750_184.S130ReddZFUColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_184.S130ReddZFUColumn), Value, dt750_184.S130ReddZFUColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Same pairing as the other amounts: the plain getter fixes the flag at False, and this
        ''' overload forwards the caller's flag.
        ''' </summary>
        Public ReadOnly Property S130ReddZFU(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S130ReddZFUColumn), dt750_184.S130ReddZFUColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S130ReddFruito() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S130ReddFruitoColumn), dt750_184.S130ReddFruitoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_184.S130ReddFruitoColumn), Value, dt750_184.S130ReddFruitoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S130ReddFruito(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S130ReddFruitoColumn), dt750_184.S130ReddFruitoColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S130CodFis() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S130CodFisColumn), dt750_184.S130CodFisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S130CodFisColumn), Value, dt750_184.S130CodFisColumn.ColumnName)
            End Set
        End Property
        Public Property S131CodZFU() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S131CodZFUColumn), dt750_184.S131CodZFUColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S131CodZFUColumn), Value, dt750_184.S131CodZFUColumn.ColumnName)
            End Set
        End Property
        Public Property S131PerImp() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_184.S131PerImpColumn), dt750_184.S131PerImpColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(dt750_184.S131PerImpColumn), Value, dt750_184.S131PerImpColumn.ColumnName)
            End Set
        End Property
        Public Property S131Dip() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_184.S131DipColumn), dt750_184.S131DipColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(dt750_184.S131DipColumn), Value, dt750_184.S131DipColumn.ColumnName)
            End Set
        End Property
        Public Property S131ReddZFU() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S131ReddZFUColumn), dt750_184.S131ReddZFUColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_184.S131ReddZFUColumn), Value, dt750_184.S131ReddZFUColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S131ReddZFU(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S131ReddZFUColumn), dt750_184.S131ReddZFUColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S131ReddFruito() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S131ReddFruitoColumn), dt750_184.S131ReddFruitoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_184.S131ReddFruitoColumn), Value, dt750_184.S131ReddFruitoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S131ReddFruito(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S131ReddFruitoColumn), dt750_184.S131ReddFruitoColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S131CodFis() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S131CodFisColumn), dt750_184.S131CodFisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S131CodFisColumn), Value, dt750_184.S131CodFisColumn.ColumnName)
            End Set
        End Property
        Public Property S132CodZFU() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S132CodZFUColumn), dt750_184.S132CodZFUColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S132CodZFUColumn), Value, dt750_184.S132CodZFUColumn.ColumnName)
            End Set
        End Property
        Public Property S132PerImp() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_184.S132PerImpColumn), dt750_184.S132PerImpColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(dt750_184.S132PerImpColumn), Value, dt750_184.S132PerImpColumn.ColumnName)
            End Set
        End Property
        Public Property S132Dip() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_184.S132DipColumn), dt750_184.S132DipColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(dt750_184.S132DipColumn), Value, dt750_184.S132DipColumn.ColumnName)
            End Set
        End Property
        Public Property S132ReddZFU() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S132ReddZFUColumn), dt750_184.S132ReddZFUColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_184.S132ReddZFUColumn), Value, dt750_184.S132ReddZFUColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S132ReddZFU(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S132ReddZFUColumn), dt750_184.S132ReddZFUColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S132ReddFruito() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S132ReddFruitoColumn), dt750_184.S132ReddFruitoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_184.S132ReddFruitoColumn), Value, dt750_184.S132ReddFruitoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S132ReddFruito(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S132ReddFruitoColumn), dt750_184.S132ReddFruitoColumn.ColumnName, bolNegative)
            End Get
        End Property
    End Class

End Class
