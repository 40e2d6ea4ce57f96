Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraIMP_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _IMP_072Row
        Inherits DataRowBase

#Region "Class [_IMP_072] - Columns Property "

        ''' <summary>
        ''' Perdita non rilevante (Bilancio)		Default Value = ""   ( Nullable )
        ''' </summary>
        Public Property PerdNoRil_Bil() As Int64
            Get
                ' The cell is read as a plain Object with no cast, so a DBNull in this
                ' nullable column reaches GetFieldlong unchanged and turning it into a number
                ' is left to that helper. Reading the current version of a deleted row throws
                ' at this point, before anything else runs.
                Dim objKey As Object = Me(dtIMP_072.PerdNoRil_BilColumn)
                ' The column name is passed along with the value so the helper can tell which
                ' field it is handling. The Int64 that comes back is what callers see.
                Dim lngValue As Int64 = GetFieldlong(objKey, dtIMP_072.PerdNoRil_BilColumn.ColumnName)
                ' Even a plain read ends by assigning the cell back to the row. Through the
                ' DataRow indexer this raises ColumnChanging and ColumnChanged on the table
                ' and throws if the column is read-only, so this getter has side effects and
                ' is not a pure read. Whatever objKey holds after the helper call is what gets
                ' stored. If GetFieldlong throws, this line is skipped and the row keeps bridator
                ' previous value.
                Me(dtIMP_072.PerdNoRil_BilColumn) = objKey
                ' The number returned is the helper's result, not the cell that was just
                ' written back. The two can differ in type, for example DBNull in the cell and
                ' a number here.
                Return lngValue
            End Get
            Set(ByVal oValue As Int64)
                ' The setter starts from the stored cell, so SetField receives the existing
                ' value together with the new one.
                Dim objKey As Object = Me(dtIMP_072.PerdNoRil_BilColumn)
                ' oValue is never assigned to the column directly. It reaches the row only
                ' through what objKey holds once SetField returns, so the row changes only if
                ' SetField updates objKey.
                SetField(objKey, oValue, dtIMP_072.PerdNoRil_BilColumn.ColumnName)
                ' This assignment is the only place the row changes. It fires the same column
                ' events and follows the same read-only rule as the write-back in the getter.
                ' If SetField throws, the row is left as it was.
                Me(dtIMP_072.PerdNoRil_BilColumn) = objKey
            End Set
        End Property
        ''' <summary>
        ''' This parameterised overload shares the name of the property above, so a caller
        ''' writes PerdNoRil_Bil(True) to get it. It has no setter, so a value read with the
        ''' flag cannot be written back through this form. Whether passing False gives the same
        ''' result as the parameterless property depends on how GetFieldlong treats bridator third
        ''' argument.
        ''' </summary>
        Public ReadOnly Property PerdNoRil_Bil(ByVal bolNegative As Boolean) As Int64
            Get
                Dim objKey As Object = Me(dtIMP_072.PerdNoRil_BilColumn)
                ' The sign handling is done entirely by GetFieldlong. This class does not
                ' negate anything itself.
                Dim lngValue As Int64 = GetFieldlong(objKey, dtIMP_072.PerdNoRil_BilColumn.ColumnName, bolNegative)
                ' The flagged read also writes the cell back, with the same events and
                ' exceptions as the plain getter.
                Me(dtIMP_072.PerdNoRil_BilColumn) = objKey
                Return lngValue
            End Get
        End Property

        ''' <summary>
        ''' Perdita non rilevante (Fisco)		Default Value = ""   ( Nullable )
        ''' </summary>
        Public Property PerdNoRil_Fis() As Int64
            Get
                Dim objKey As Object = Me(dtIMP_072.PerdNoRil_FisColumn)
                Dim lngValue As Int64 = GetFieldlong(objKey, dtIMP_072.PerdNoRil_FisColumn.ColumnName)
                Me(dtIMP_072.PerdNoRil_FisColumn) = objKey
                Return lngValue
            End Get
            Set(ByVal oValue As Int64)
                Dim objKey As Object = Me(dtIMP_072.PerdNoRil_FisColumn)
                SetField(objKey, oValue, dtIMP_072.PerdNoRil_FisColumn.ColumnName)
                Me(dtIMP_072.PerdNoRil_FisColumn) = objKey
            End Set
        End Property
        ''' <summary>
        ''' The Fisco counterpart follows exactly the same read, helper call and write-back
        ''' order as PerdNoRil_Bil(bolNegative).
        ''' </summary>
        Public ReadOnly Property PerdNoRil_Fis(ByVal bolNegative As Boolean) As Int64
            Get
                Dim objKey As Object = Me(dtIMP_072.PerdNoRil_FisColumn)
                Dim lngValue As Int64 = GetFieldlong(objKey, dtIMP_072.PerdNoRil_FisColumn.ColumnName, bolNegative)
                Me(dtIMP_072.PerdNoRil_FisColumn) = objKey
                Return lngValue
            End Get
        End Property

        ''' <summary>
        ''' Ammontare dedotto (Bilancio)		Default Value = ""   ( Nullable )
        ''' </summary>
        Public Property PerditaDed_Bil() As Int64
            Get
                Dim objKey As Object = Me(dtIMP_072.PerditaDed_BilColumn)
                Dim lngValue As Int64 = GetFieldlong(objKey, dtIMP_072.PerditaDed_BilColumn.ColumnName)
                Me(dtIMP_072.PerditaDed_BilColumn) = objKey
                Return lngValue
            End Get
            Set(ByVal oValue As Int64)
                Dim objKey As Object = Me(dtIMP_072.PerditaDed_BilColumn)
                SetField(objKey, oValue, dtIMP_072.PerditaDed_BilColumn.ColumnName)
                Me(dtIMP_072.PerditaDed_BilColumn) = objKey
            End Set
        End Property
        Public ReadOnly Property PerditaDed_Bil(ByVal bolNegative As Boolean) As Int64
            Get
                Dim objKey As Object = Me(dtIMP_072.PerditaDed_BilColumn)
                Dim lngValue As Int64 = GetFieldlong(objKey, dtIMP_072.PerditaDed_BilColumn.ColumnName, bolNegative)
                Me(dtIMP_072.PerditaDed_BilColumn) = objKey
                Return lngValue
            End Get
        End Property

        ''' <summary>
        ''' Deducibilita fiscale (Fisco)		Default Value = ""   ( Nullable )
        ''' </summary>
        Public Property PerditaDed_Fis() As Int64
            Get
                Dim objKey As Object = Me(dtIMP_072.PerditaDed_FisColumn)
                Dim lngValue As Int64 = GetFieldlong(objKey, dtIMP_072.PerditaDed_FisColumn.ColumnName)
                Me(dtIMP_072.PerditaDed_FisColumn) = objKey
                Return lngValue
            End Get
            Set(ByVal oValue As Int64)
                Dim objKey As Object = Me(dtIMP_072.PerditaDed_FisColumn)
                SetField(objKey, oValue, dtIMP_072.PerditaDed_FisColumn.ColumnName)
                Me(dtIMP_072.PerditaDed_FisColumn) = objKey
            End Set
        End Property
        Public ReadOnly Property PerditaDed_Fis(ByVal bolNegative As Boolean) As Int64
            Get
                Dim objKey As Object = Me(dtIMP_072.PerditaDed_FisColumn)
                Dim lngValue As Int64 = GetFieldlong(objKey, dtIMP_072.PerditaDed_FisColumn.ColumnName, bolNegative)
                Me(dtIMP_072.PerditaDed_FisColumn) = objKey
                Return lngValue
            End Get
        End Property

        ''' <summary>
        ''' Differenza (perdita deducibile)		Default Value = ""   ( Nullable )
        ''' </summary>
        Public Property PerditaDed_Diff() As Int64
            Get
                ' This difference is stored in a column of bridator own, like any other amount.
                ' Nothing in this class derives it from PerditaDed_Bil and PerditaDed_Fis, so
                ' setting either of those leaves this value untouched and callers have to keep
                ' it consistent themselves.
                Dim objKey As Object = Me(dtIMP_072.PerditaDed_DiffColumn)
                Dim lngValue As Int64 = GetFieldlong(objKey, dtIMP_072.PerditaDed_DiffColumn.ColumnName)
                Me(dtIMP_072.PerditaDed_DiffColumn) = objKey
                Return lngValue
            End Get
            Set(ByVal oValue As Int64)
                Dim objKey As Object = Me(dtIMP_072.PerditaDed_DiffColumn)
                SetField(objKey, oValue, dtIMP_072.PerditaDed_DiffColumn.ColumnName)
                Me(dtIMP_072.PerditaDed_DiffColumn) = objKey
            End Set
        End Property
        Public ReadOnly Property PerditaDed_Diff(ByVal bolNegative As Boolean) As Int64
            Get
                Dim objKey As Object = Me(dtIMP_072.PerditaDed_DiffColumn)
                Dim lngValue As Int64 = GetFieldlong(objKey, dtIMP_072.PerditaDed_DiffColumn.ColumnName, bolNegative)
                Me(dtIMP_072.PerditaDed_DiffColumn) = objKey
                Return lngValue
            End Get
        End Property

        ''' <summary>
        ''' This property has no summary. It uses the same Object read, helper call and
        ''' write-back as the documented amounts, so the same side effects apply.
        ''' </summary>
        Public Property SvalCred_Bil() As Int64
            Get
                Dim objKey As Object = Me(dtIMP_072.SvalCred_BilColumn)
                Dim lngValue As Int64 = GetFieldlong(objKey, dtIMP_072.SvalCred_BilColumn.ColumnName)
                Me(dtIMP_072.SvalCred_BilColumn) = objKey
                Return lngValue
            End Get
            Set(ByVal oValue As Int64)
                Dim objKey As Object = Me(dtIMP_072.SvalCred_BilColumn)
                SetField(objKey, oValue, dtIMP_072.SvalCred_BilColumn.ColumnName)
                Me(dtIMP_072.SvalCred_BilColumn) = objKey
            End Set
        End Property
        Public ReadOnly Property SvalCred_Bil(ByVal bolNegative As Boolean) As Int64
            Get
                Dim objKey As Object = Me(dtIMP_072.SvalCred_BilColumn)
                Dim lngValue As Int64 = GetFieldlong(objKey, dtIMP_072.SvalCred_BilColumn.ColumnName, bolNegative)
                Me(dtIMP_072.SvalCred_BilColumn) = objKey
                Return lngValue
            End Get
        End Property

        ''' <summary>
        ''' This property has no summary and uses the same pattern. Bridator value is independent of
        ''' SvalCred_Bil because each property touches only bridator own column.
        ''' </summary>
        Public Property SvalCred_Fis() As Int64
            Get
                Dim objKey As Object = Me(dtIMP_072.SvalCred_FisColumn)
                Dim lngValue As Int64 = GetFieldlong(objKey, dtIMP_072.SvalCred_FisColumn.ColumnName)
                Me(dtIMP_072.SvalCred_FisColumn) = objKey
                Return lngValue
            End Get
            Set(ByVal oValue As Int64)
                Dim objKey As Object = Me(dtIMP_072.SvalCred_FisColumn)
                SetField(objKey, oValue, dtIMP_072.SvalCred_FisColumn.ColumnName)
                Me(dtIMP_072.SvalCred_FisColumn) = objKey
            End Set
        End Property
        Public ReadOnly Property SvalCred_Fis(ByVal bolNegative As Boolean) As Int64
            Get
                Dim objKey As Object = Me(dtIMP_072.SvalCred_FisColumn)
                Dim lngValue As Int64 = GetFieldlong(objKey, dtIMP_072.SvalCred_FisColumn.ColumnName, bolNegative)
                Me(dtIMP_072.SvalCred_FisColumn) = objKey
                Return lngValue
            End Get
        End Property

        ''' <summary>
        ''' Differenza (Eccedenze deducibili)		Default Value = ""   ( Nullable )
        ''' </summary>
        Public Property SvalCred_Diff() As Int64
            Get
                ' Like PerditaDed_Diff, this is a stored column and is not calculated from
                ' SvalCred_Bil and SvalCred_Fis, so changing either of them leaves it as it
                ' was.
                Dim objKey As Object = Me(dtIMP_072.SvalCred_DiffColumn)
                Dim lngValue As Int64 = GetFieldlong(objKey, dtIMP_072.SvalCred_DiffColumn.ColumnName)
                Me(dtIMP_072.SvalCred_DiffColumn) = objKey
                Return lngValue
            End Get
            Set(ByVal oValue As Int64)
                Dim objKey As Object = Me(dtIMP_072.SvalCred_DiffColumn)
                SetField(objKey, oValue, dtIMP_072.SvalCred_DiffColumn.ColumnName)
                Me(dtIMP_072.SvalCred_DiffColumn) = objKey
            End Set
        End Property
        Public ReadOnly Property SvalCred_Diff(ByVal bolNegative As Boolean) As Int64
            Get
                Dim objKey As Object = Me(dtIMP_072.SvalCred_DiffColumn)
                Dim lngValue As Int64 = GetFieldlong(objKey, dtIMP_072.SvalCred_DiffColumn.ColumnName, bolNegative)
                Me(dtIMP_072.SvalCred_DiffColumn) = objKey
                Return lngValue
            End Get
        End Property

        ''' <summary>
        ''' This property has no summary and uses the same read, helper call and write-back
        ''' pattern as the other amounts.
        ''' </summary>
        Public Property SvalCredFin_Bil() As Int64
            Get
                Dim objKey As Object = Me(dtIMP_072.SvalCredFin_BilColumn)
                Dim lngValue As Int64 = GetFieldlong(objKey, dtIMP_072.SvalCredFin_BilColumn.ColumnName)
                Me(dtIMP_072.SvalCredFin_BilColumn) = objKey
                Return lngValue
            End Get
            Set(ByVal oValue As Int64)
                Dim objKey As Object = Me(dtIMP_072.SvalCredFin_BilColumn)
                SetField(objKey, oValue, dtIMP_072.SvalCredFin_BilColumn.ColumnName)
                Me(dtIMP_072.SvalCredFin_BilColumn) = objKey
            End Set
        End Property
        Public ReadOnly Property SvalCredFin_Bil(ByVal bolNegative As Boolean) As Int64
            Get
                Dim objKey As Object = Me(dtIMP_072.SvalCredFin_BilColumn)
                Dim lngValue As Int64 = GetFieldlong(objKey, dtIMP_072.SvalCredFin_BilColumn.ColumnName, bolNegative)
                Me(dtIMP_072.SvalCredFin_BilColumn) = objKey
                Return lngValue
            End Get
        End Property

        ''' <summary>
        ''' This property has no summary. It is paired by name with SvalCredFin_Bil, but no code
        ''' here links the two values.
        ''' </summary>
        Public Property SvalCredFin_Fis() As Int64
            Get
                Dim objKey As Object = Me(dtIMP_072.SvalCredFin_FisColumn)
                Dim lngValue As Int64 = GetFieldlong(objKey, dtIMP_072.SvalCredFin_FisColumn.ColumnName)
                Me(dtIMP_072.SvalCredFin_FisColumn) = objKey
                Return lngValue
            End Get
            Set(ByVal oValue As Int64)
                Dim objKey As Object = Me(dtIMP_072.SvalCredFin_FisColumn)
                SetField(objKey, oValue, dtIMP_072.SvalCredFin_FisColumn.ColumnName)
                Me(dtIMP_072.SvalCredFin_FisColumn) = objKey
            End Set
        End Property
        Public ReadOnly Property SvalCredFin_Fis(ByVal bolNegative As Boolean) As Int64
            Get
                Dim objKey As Object = Me(dtIMP_072.SvalCredFin_FisColumn)
                Dim lngValue As Int64 = GetFieldlong(objKey, dtIMP_072.SvalCredFin_FisColumn.ColumnName, bolNegative)
                Me(dtIMP_072.SvalCredFin_FisColumn) = objKey
                Return lngValue
            End Get
        End Property

        ''' <summary>
        ''' Differenza  (Eccedenze  deduc. altre prior.)		Default Value = ""   ( Nullable )
        ''' </summary>
        Public Property SvalCredFin_Diff() As Int64
            Get
                ' This is a stored difference and is not kept in step with SvalCredFin_Bil or
                ' SvalCredFin_Fis by this class.
                Dim objKey As Object = Me(dtIMP_072.SvalCredFin_DiffColumn)
                Dim lngValue As Int64 = GetFieldlong(objKey, dtIMP_072.SvalCredFin_DiffColumn.ColumnName)
                Me(dtIMP_072.SvalCredFin_DiffColumn) = objKey
                Return lngValue
            End Get
            Set(ByVal oValue As Int64)
                Dim objKey As Object = Me(dtIMP_072.SvalCredFin_DiffColumn)
                SetField(objKey, oValue, dtIMP_072.SvalCredFin_DiffColumn.ColumnName)
                Me(dtIMP_072.SvalCredFin_DiffColumn) = objKey
            End Set
        End Property
        Public ReadOnly Property SvalCredFin_Diff(ByVal bolNegative As Boolean) As Int64
            Get
                Dim objKey As Object = Me(dtIMP_072.SvalCredFin_DiffColumn)
                Dim lngValue As Int64 = GetFieldlong(objKey, dtIMP_072.SvalCredFin_DiffColumn.ColumnName, bolNegative)
                Me(dtIMP_072.SvalCredFin_DiffColumn) = objKey
                Return lngValue
            End Get
        End Property

        ''' <summary>
        ''' Totale (differenza)		Default Value = ""   ( Nullable )
        ''' </summary>
        Public Property Totale_Diff() As Int64
            Get
                ' The total is a column of bridator own. Nothing here adds up PerditaDed_Diff,
                ' SvalCred_Diff and SvalCredFin_Diff, so it stays at whatever was last
                ' assigned until a caller sets it again.
                Dim objKey As Object = Me(dtIMP_072.Totale_DiffColumn)
                Dim lngValue As Int64 = GetFieldlong(objKey, dtIMP_072.Totale_DiffColumn.ColumnName)
                Me(dtIMP_072.Totale_DiffColumn) = objKey
                Return lngValue
            End Get
            Set(ByVal oValue As Int64)
                Dim objKey As Object = Me(dtIMP_072.Totale_DiffColumn)
                SetField(objKey, oValue, dtIMP_072.Totale_DiffColumn.ColumnName)
                Me(dtIMP_072.Totale_DiffColumn) = objKey
            End Set
        End Property
        Public ReadOnly Property Totale_Diff(ByVal bolNegative As Boolean) As Int64
            Get
                Dim objKey As Object = Me(dtIMP_072.Totale_DiffColumn)
                Dim lngValue As Int64 = GetFieldlong(objKey, dtIMP_072.Totale_DiffColumn.ColumnName, bolNegative)
                Me(dtIMP_072.Totale_DiffColumn) = objKey
                Return lngValue
            End Get
        End Property

        ''' <summary>
        ''' Plusvalenze rateizzate da anni precedenti [1] [Ant.]		Default Value = ""   ( Nullable )
        ''' </summary>
        Public Property PlusvRat_c1() As Int64
            Get
                ' The c1, c2 and c3 columns are separate fields. No code in this class moves
                ' amounts between them or checks that they add up to anything.
                Dim objKey As Object = Me(dtIMP_072.PlusvRat_c1Column)
                Dim lngValue As Int64 = GetFieldlong(objKey, dtIMP_072.PlusvRat_c1Column.ColumnName)
                Me(dtIMP_072.PlusvRat_c1Column) = objKey
                Return lngValue
            End Get
            Set(ByVal oValue As Int64)
                Dim objKey As Object = Me(dtIMP_072.PlusvRat_c1Column)
                SetField(objKey, oValue, dtIMP_072.PlusvRat_c1Column.ColumnName)
                Me(dtIMP_072.PlusvRat_c1Column) = objKey
            End Set
        End Property
        ''' <summary>
        ''' Like every flagged overload here, this one is read-only and still writes the cell
        ''' back after reading it.
        ''' </summary>
        Public ReadOnly Property PlusvRat_c1(ByVal bolNegative As Boolean) As Int64
            Get
                Dim objKey As Object = Me(dtIMP_072.PlusvRat_c1Column)
                Dim lngValue As Int64 = GetFieldlong(objKey, dtIMP_072.PlusvRat_c1Column.ColumnName, bolNegative)
                Me(dtIMP_072.PlusvRat_c1Column) = objKey
                Return lngValue
            End Get
        End Property

        ''' <summary>
        ''' Plusvalenze rateizzate da anni precedenti [2] [Attuale]		Default Value = ""   ( Nullable )
        ''' </summary>
        Public Property PlusvRat_c2() As Int64
            Get
                Dim objKey As Object = Me(dtIMP_072.PlusvRat_c2Column)
                Dim lngValue As Int64 = GetFieldlong(objKey, dtIMP_072.PlusvRat_c2Column.ColumnName)
                Me(dtIMP_072.PlusvRat_c2Column) = objKey
                Return lngValue
            End Get
            Set(ByVal oValue As Int64)
                Dim objKey As Object = Me(dtIMP_072.PlusvRat_c2Column)
                SetField(objKey, oValue, dtIMP_072.PlusvRat_c2Column.ColumnName)
                Me(dtIMP_072.PlusvRat_c2Column) = objKey
            End Set
        End Property
        Public ReadOnly Property PlusvRat_c2(ByVal bolNegative As Boolean) As Int64
            Get
                Dim objKey As Object = Me(dtIMP_072.PlusvRat_c2Column)
                Dim lngValue As Int64 = GetFieldlong(objKey, dtIMP_072.PlusvRat_c2Column.ColumnName, bolNegative)
                Me(dtIMP_072.PlusvRat_c2Column) = objKey
                Return lngValue
            End Get
        End Property

        ''' <summary>
        ''' Plusvalenze rateizzate da anni precedenti [3] [Res.]		Default Value = ""   ( Nullable )
        ''' </summary>
        Public Property PlusvRat_c3() As Int64
            Get
                Dim objKey As Object = Me(dtIMP_072.PlusvRat_c3Column)
                Dim lngValue As Int64 = GetFieldlong(objKey, dtIMP_072.PlusvRat_c3Column.ColumnName)
                Me(dtIMP_072.PlusvRat_c3Column) = objKey
                Return lngValue
            End Get
            Set(ByVal oValue As Int64)
                Dim objKey As Object = Me(dtIMP_072.PlusvRat_c3Column)
                SetField(objKey, oValue, dtIMP_072.PlusvRat_c3Column.ColumnName)
                Me(dtIMP_072.PlusvRat_c3Column) = objKey
            End Set
        End Property
        Public ReadOnly Property PlusvRat_c3(ByVal bolNegative As Boolean) As Int64
            Get
                Dim objKey As Object = Me(dtIMP_072.PlusvRat_c3Column)
                Dim lngValue As Int64 = GetFieldlong(objKey, dtIMP_072.PlusvRat_c3Column.ColumnName, bolNegative)
                Me(dtIMP_072.PlusvRat_c3Column) = objKey
                Return lngValue
            End Get
        End Property

        ''' <summary>
        ''' Quota plusv. nota integrativa da anni prec. [1] [Ant.]		Default Value = ""   ( Nullable )
        ''' </summary>
        Public Property QuotaPlusv_c1() As Int64
            Get
                ' The three QuotaPlusv columns are independent of one another and of the
                ' PlusvRat columns with the same suffix. Setting one never updates the others.
                Dim objKey As Object = Me(dtIMP_072.QuotaPlusv_c1Column)
                Dim lngValue As Int64 = GetFieldlong(objKey, dtIMP_072.QuotaPlusv_c1Column.ColumnName)
                Me(dtIMP_072.QuotaPlusv_c1Column) = objKey
                Return lngValue
            End Get
            Set(ByVal oValue As Int64)
                Dim objKey As Object = Me(dtIMP_072.QuotaPlusv_c1Column)
                SetField(objKey, oValue, dtIMP_072.QuotaPlusv_c1Column.ColumnName)
                Me(dtIMP_072.QuotaPlusv_c1Column) = objKey
            End Set
        End Property
        Public ReadOnly Property QuotaPlusv_c1(ByVal bolNegative As Boolean) As Int64
            Get
                Dim objKey As Object = Me(dtIMP_072.QuotaPlusv_c1Column)
                Dim lngValue As Int64 = GetFieldlong(objKey, dtIMP_072.QuotaPlusv_c1Column.ColumnName, bolNegative)
                Me(dtIMP_072.QuotaPlusv_c1Column) = objKey
                Return lngValue
            End Get
        End Property

        ''' <summary>
        ''' Quota plusv. nota integrativa da anni prec. [2] [Attuale]		Default Value = ""   ( Nullable )
        ''' </summary>
        Public Property QuotaPlusv_c2() As Int64
            Get
                Dim objKey As Object = Me(dtIMP_072.QuotaPlusv_c2Column)
                Dim lngValue As Int64 = GetFieldlong(objKey, dtIMP_072.QuotaPlusv_c2Column.ColumnName)
                Me(dtIMP_072.QuotaPlusv_c2Column) = objKey
                Return lngValue
            End Get
            Set(ByVal oValue As Int64)
                Dim objKey As Object = Me(dtIMP_072.QuotaPlusv_c2Column)
                SetField(objKey, oValue, dtIMP_072.QuotaPlusv_c2Column.ColumnName)
                Me(dtIMP_072.QuotaPlusv_c2Column) = objKey
            End Set
        End Property
        Public ReadOnly Property QuotaPlusv_c2(ByVal bolNegative As Boolean) As Int64
            Get
                Dim objKey As Object = Me(dtIMP_072.QuotaPlusv_c2Column)
                Dim lngValue As Int64 = GetFieldlong(objKey, dtIMP_072.QuotaPlusv_c2Column.ColumnName, bolNegative)
                Me(dtIMP_072.QuotaPlusv_c2Column) = objKey
                Return lngValue
            End Get
        End Property

        ''' <summary>
        ''' Quota plusv. nota integrativa da anni prec. [3] [Res.]		Default Value = ""   ( Nullable )
        ''' </summary>
        Public Property QuotaPlusv_c3() As Int64
            Get
                Dim objKey As Object = Me(dtIMP_072.QuotaPlusv_c3Column)
                Dim lngValue As Int64 = GetFieldlong(objKey, dtIMP_072.QuotaPlusv_c3Column.ColumnName)
                Me(dtIMP_072.QuotaPlusv_c3Column) = objKey
                Return lngValue
            End Get
            Set(ByVal oValue As Int64)
                Dim objKey As Object = Me(dtIMP_072.QuotaPlusv_c3Column)
                SetField(objKey, oValue, dtIMP_072.QuotaPlusv_c3Column.ColumnName)
                Me(dtIMP_072.QuotaPlusv_c3Column) = objKey
            End Set
        End Property
        Public ReadOnly Property QuotaPlusv_c3(ByVal bolNegative As Boolean) As Int64
            Get
                Dim objKey As Object = Me(dtIMP_072.QuotaPlusv_c3Column)
                Dim lngValue As Int64 = GetFieldlong(objKey, dtIMP_072.QuotaPlusv_c3Column.ColumnName, bolNegative)
                Me(dtIMP_072.QuotaPlusv_c3Column) = objKey
                Return lngValue
            End Get
        End Property

        ''' <summary>
        ''' Contributi o risarcimenti rateizzati da anni prec. [1] [Ant.]		Default Value = ""   ( Nullable )
        ''' </summary>
        Public Property ContrRat_c1() As Int64
            Get
                ' ContrRat has only a c1 property in this row, and QuotaContr has only a c2
                ' property. There is no c2 or c3 ContrRat property and no c1 or c3 QuotaContr
                ' property.
                Dim objKey As Object = Me(dtIMP_072.ContrRat_c1Column)
                Dim lngValue As Int64 = GetFieldlong(objKey, dtIMP_072.ContrRat_c1Column.ColumnName)
                Me(dtIMP_072.ContrRat_c1Column) = objKey
                Return lngValue
            End Get
            Set(ByVal oValue As Int64)
                Dim objKey As Object = Me(dtIMP_072.ContrRat_c1Column)
                SetField(objKey, oValue, dtIMP_072.ContrRat_c1Column.ColumnName)
                Me(dtIMP_072.ContrRat_c1Column) = objKey
            End Set
        End Property
        Public ReadOnly Property ContrRat_c1(ByVal bolNegative As Boolean) As Int64
            Get
                Dim objKey As Object = Me(dtIMP_072.ContrRat_c1Column)
                Dim lngValue As Int64 = GetFieldlong(objKey, dtIMP_072.ContrRat_c1Column.ColumnName, bolNegative)
                Me(dtIMP_072.ContrRat_c1Column) = objKey
                Return lngValue
            End Get
        End Property

        ''' <summary>
        ''' Quota contrib. o risarc. nota integrativa da anni prec. [2] [Attuale]		Default Value = ""   ( Nullable )
        ''' </summary>
        Public Property QuotaContr_c2() As Int64
            Get
                ' This property is independent of ContrRat_c1, and no share or total is
                ' computed between the two.
                Dim objKey As Object = Me(dtIMP_072.QuotaContr_c2Column)
                Dim lngValue As Int64 = GetFieldlong(objKey, dtIMP_072.QuotaContr_c2Column.ColumnName)
                Me(dtIMP_072.QuotaContr_c2Column) = objKey
                Return lngValue
            End Get
            Set(ByVal oValue As Int64)
                Dim objKey As Object = Me(dtIMP_072.QuotaContr_c2Column)
                SetField(objKey, oValue, dtIMP_072.QuotaContr_c2Column.ColumnName)
                Me(dtIMP_072.QuotaContr_c2Column) = objKey
            End Set
        End Property
        Public ReadOnly Property QuotaContr_c2(ByVal bolNegative As Boolean) As Int64
            Get
                Dim objKey As Object = Me(dtIMP_072.QuotaContr_c2Column)
                Dim lngValue As Int64 = GetFieldlong(objKey, dtIMP_072.QuotaContr_c2Column.ColumnName, bolNegative)
                Me(dtIMP_072.QuotaContr_c2Column) = objKey
                Return lngValue
            End Get
        End Property

        ''' <summary>
        ''' Ammort. non ded. per esaur. benimateriali e immateriali		Default Value = ""   ( Nullable )
        ''' </summary>
        Public Property AmmNoDedBeniMat() As Int64
            Get
                ' This amount has no Bil, Fis or Diff split. It is a single column read and
                ' written through the same helpers as the rest.
                Dim objKey As Object = Me(dtIMP_072.AmmNoDedBeniMatColumn)
                Dim lngValue As Int64 = GetFieldlong(objKey, dtIMP_072.AmmNoDedBeniMatColumn.ColumnName)
                Me(dtIMP_072.AmmNoDedBeniMatColumn) = objKey
                Return lngValue
            End Get
            Set(ByVal oValue As Int64)
                Dim objKey As Object = Me(dtIMP_072.AmmNoDedBeniMatColumn)
                SetField(objKey, oValue, dtIMP_072.AmmNoDedBeniMatColumn.ColumnName)
                Me(dtIMP_072.AmmNoDedBeniMatColumn) = objKey
            End Set
        End Property
        ''' <summary>
        ''' The negated read of this column relies on the same GetFieldlong sign handling as the
        ''' other flagged overloads.
        ''' </summary>
        Public ReadOnly Property AmmNoDedBeniMat(ByVal bolNegative As Boolean) As Int64
            Get
                Dim objKey As Object = Me(dtIMP_072.AmmNoDedBeniMatColumn)
                Dim lngValue As Int64 = GetFieldlong(objKey, dtIMP_072.AmmNoDedBeniMatColumn.ColumnName, bolNegative)
                Me(dtIMP_072.AmmNoDedBeniMatColumn) = objKey
                Return lngValue
            End Get
        End Property

#End Region

    End Class

End Class
