Imports System.Data.SqlClient
Imports Bridator.Framework.Base.Serv_DefBase
Imports System
Imports System.Data
Partial Public Class dsTraIMP_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _IMP_024Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
#Region "proprietà H_3_Res - Campo: H_3_Res - Proprietà del DB: H_3_Res "
        ''' <summary>
        ''' Each decimal field is exposed twice under the same name: this read/write property and a
        ''' ReadOnly overload that takes bolNegative. Visual Basic picks between them by parameter
        ''' list, so H_3_Res with no argument reaches this one and H_3_Res(True) or H_3_Res(False)
        ''' reaches the other.
        ''' </summary>
        Public Property H_3_Res() As Decimal
            Get
                ' Passing False makes this getter return the same result as H_3_Res(False). If the
                ' default formatting for plain reads ever changes, it has to change in every
                ' parameterless getter of the row, because each one hard-codes False.
                Return Me.GetFieldDec(Me(Me.dtIMP_024.H_3_ResColumn), Me.dtIMP_024.H_3_ResColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                ' Visual Basic is case-insensitive, so value here is the Value parameter. The cell
                ' (Me(...H_3_ResColumn)) and the column name passed to SetField must come from the
                ' same column. If one is edited without the other, one column is written while
                ' another is named. The same pairing holds in every getter and setter of this row.
                Me.SetField(Me(Me.dtIMP_024.H_3_ResColumn), value, Me.dtIMP_024.H_3_ResColumn.ColumnName)
            End Set
        End Property
        'Funzione che accetta in ingresso il valore di eventule situazione eccezionale
        'per il campo considerato e la formattazione negativa
        'Restituisce il valore del campo formattato e../o mascherato
        Public ReadOnly Property H_3_Res(ByVal bolNegative As Boolean) As Decimal
            Get
                ' Only reading has a bolNegative form. The setter above is the single write path
                ' for this column and takes no formatting flag, so a value obtained with
                ' bolNegative True is not tied to how the column is written.
                Return Me.GetFieldDec(Me(Me.dtIMP_024.H_3_ResColumn), Me.dtIMP_024.H_3_ResColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region
#Region "proprietà H_3_Irap - Campo: H_3_Irap - Proprietà del DB: H_3_Irap "
        ''' <summary>
        ''' H_3_Irap follows the H_3_Res pattern: a plain getter fixed to False, one setter, and a
        ''' read-only overload that forwards bolNegative.
        ''' </summary>
        Public Property H_3_Irap() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_024.H_3_IrapColumn), Me.dtIMP_024.H_3_IrapColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me(Me.dtIMP_024.H_3_IrapColumn), value, Me.dtIMP_024.H_3_IrapColumn.ColumnName)
            End Set
        End Property
        'Funzione che accetta in ingresso il valore di eventule situazione eccezionale
        'per il campo considerato e la formattazione negativa
        'Restituisce il valore del campo formattato e../o mascherato
        Public ReadOnly Property H_3_Irap(ByVal bolNegative As Boolean) As Decimal
            Get
                ' This reads the same cell as the plain H_3_Irap getter; only the flag passed to
                ' GetFieldDec differs.
                Return Me.GetFieldDec(Me(Me.dtIMP_024.H_3_IrapColumn), Me.dtIMP_024.H_3_IrapColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region
#Region "proprietà H_Tot_Imp - Campo: H_Tot_Imp - Proprietà del DB: H_Tot_Imp "
        ''' <summary>
        ''' The totals H_Tot_Imp, H_Tot_1, H_Tot_2, H_Tot_3, H_Tot_Res and H_Tot_Irap are plain
        ''' stored columns in this row. Nothing here derives them from the other fields, so setting
        ''' a component such as H_3_Res leaves every total unchanged until it is set as well.
        ''' </summary>
        Public Property H_Tot_Imp() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_024.H_Tot_ImpColumn), Me.dtIMP_024.H_Tot_ImpColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me(Me.dtIMP_024.H_Tot_ImpColumn), value, Me.dtIMP_024.H_Tot_ImpColumn.ColumnName)
            End Set
        End Property
        'Funzione che accetta in ingresso il valore di eventule situazione eccezionale
        'per il campo considerato e la formattazione negativa
        'Restituisce il valore del campo formattato e../o mascherato
        Public ReadOnly Property H_Tot_Imp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_024.H_Tot_ImpColumn), Me.dtIMP_024.H_Tot_ImpColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region
#Region "proprietà H_Tot_1 - Campo: H_Tot_1 - Proprietà del DB: H_Tot_1 "
        Public Property H_Tot_1() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_024.H_Tot_1Column), Me.dtIMP_024.H_Tot_1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me(Me.dtIMP_024.H_Tot_1Column), value, Me.dtIMP_024.H_Tot_1Column.ColumnName)
            End Set
        End Property
        'Funzione che accetta in ingresso il valore di eventule situazione eccezionale
        'per il campo considerato e la formattazione negativa
        'Restituisce il valore del campo formattato e../o mascherato
        Public ReadOnly Property H_Tot_1(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_024.H_Tot_1Column), Me.dtIMP_024.H_Tot_1Column.ColumnName, bolNegative)
            End Get
        End Property
#End Region
#Region "proprietà H_Tot_2 - Campo: H_Tot_2 - Proprietà del DB: H_Tot_2 "
        Public Property H_Tot_2() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_024.H_Tot_2Column), Me.dtIMP_024.H_Tot_2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me(Me.dtIMP_024.H_Tot_2Column), value, Me.dtIMP_024.H_Tot_2Column.ColumnName)
            End Set
        End Property
        'Funzione che accetta in ingresso il valore di eventule situazione eccezionale
        'per il campo considerato e la formattazione negativa
        'Restituisce il valore del campo formattato e../o mascherato
        Public ReadOnly Property H_Tot_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_024.H_Tot_2Column), Me.dtIMP_024.H_Tot_2Column.ColumnName, bolNegative)
            End Get
        End Property
#End Region
#Region "proprietà H_Tot_3 - Campo: H_Tot_3 - Proprietà del DB: H_Tot_3 "
        Public Property H_Tot_3() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_024.H_Tot_3Column), Me.dtIMP_024.H_Tot_3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me(Me.dtIMP_024.H_Tot_3Column), value, Me.dtIMP_024.H_Tot_3Column.ColumnName)
            End Set
        End Property
        'Funzione che accetta in ingresso il valore di eventule situazione eccezionale
        'per il campo considerato e la formattazione negativa
        'Restituisce il valore del campo formattato e../o mascherato
        Public ReadOnly Property H_Tot_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_024.H_Tot_3Column), Me.dtIMP_024.H_Tot_3Column.ColumnName, bolNegative)
            End Get
        End Property
#End Region
#Region "proprietà H_Tot_Res - Campo: H_Tot_Res - Proprietà del DB: H_Tot_Res "
        ''' <summary>
        ''' H_Tot_Res is also a stored column, set and read independently of H_3_Res.
        ''' </summary>
        Public Property H_Tot_Res() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_024.H_Tot_ResColumn), Me.dtIMP_024.H_Tot_ResColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me(Me.dtIMP_024.H_Tot_ResColumn), value, Me.dtIMP_024.H_Tot_ResColumn.ColumnName)
            End Set
        End Property
        'Funzione che accetta in ingresso il valore di eventule situazione eccezionale
        'per il campo considerato e la formattazione negativa
        'Restituisce il valore del campo formattato e../o mascherato
        Public ReadOnly Property H_Tot_Res(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_024.H_Tot_ResColumn), Me.dtIMP_024.H_Tot_ResColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region
#Region "proprietà H_Tot_Irap - Campo: H_Tot_Irap - Proprietà del DB: H_Tot_Irap "
        ''' <summary>
        ''' H_Tot_Irap is stored like any other amount; it is not summed from the Irap fields above
        ''' or below it.
        ''' </summary>
        Public Property H_Tot_Irap() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_024.H_Tot_IrapColumn), Me.dtIMP_024.H_Tot_IrapColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me(Me.dtIMP_024.H_Tot_IrapColumn), value, Me.dtIMP_024.H_Tot_IrapColumn.ColumnName)
            End Set
        End Property
        'Funzione che accetta in ingresso il valore di eventule situazione eccezionale
        'per il campo considerato e la formattazione negativa
        'Restituisce il valore del campo formattato e../o mascherato
        Public ReadOnly Property H_Tot_Irap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_024.H_Tot_IrapColumn), Me.dtIMP_024.H_Tot_IrapColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region
#Region "proprietà H_Annota1 - Campo: H_Annota1 - Proprietà del DB: H_Annota1 "
        ''' <summary>
        ''' The two note fields are strings read through GetFieldString, which takes no bolNegative
        ''' argument. That is why H_Annota1 and H_Annota2 have no read-only overload, unlike the
        ''' decimal fields.
        ''' </summary>
        Public Property H_Annota1() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_024.H_Annota1Column), Me.dtIMP_024.H_Annota1Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' Same rule as the decimal setters: cell and column name both come from
                ' H_Annota1Column.
                Me.SetField(Me(Me.dtIMP_024.H_Annota1Column), value, Me.dtIMP_024.H_Annota1Column.ColumnName)
            End Set
        End Property
#End Region
#Region "proprietà H_Annota2 - Campo: H_Annota2 - Proprietà del DB: H_Annota2 "
        Public Property H_Annota2() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_024.H_Annota2Column), Me.dtIMP_024.H_Annota2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' Cell and column name both come from H_Annota2Column; copying this setter from
                ' H_Annota1 without changing both references would write the wrong note.
                Me.SetField(Me(Me.dtIMP_024.H_Annota2Column), value, Me.dtIMP_024.H_Annota2Column.ColumnName)
            End Set
        End Property
#End Region
#Region "proprietà AccImpDifIres - Campo: AccImpDifIres - Proprietà del DB: AccImpDifIres "
        ''' <summary>
        ''' The Ires and Irap groups mirror each other: CreImpDif, CreImpDifPrec, RivImpDif, EccRiv
        ''' and EccImpDif exist for both. AccImpDifIres has no Irap counterpart in this row, so code
        ''' that walks the two groups in parallel must not expect one.
        ''' </summary>
        Public Property AccImpDifIres() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_024.AccImpDifIresColumn), Me.dtIMP_024.AccImpDifIresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me(Me.dtIMP_024.AccImpDifIresColumn), value, Me.dtIMP_024.AccImpDifIresColumn.ColumnName)
            End Set
        End Property
        'Funzione che accetta in ingresso il valore di eventule situazione eccezionale
        'per il campo considerato e la formattazione negativa
        'Restituisce il valore del campo formattato e../o mascherato
        Public ReadOnly Property AccImpDifIres(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_024.AccImpDifIresColumn), Me.dtIMP_024.AccImpDifIresColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region
#Region "proprietà CreImpDifIres - Campo: CreImpDifIres - Proprietà del DB: CreImpDifIres "
        Public Property CreImpDifIres() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_024.CreImpDifIresColumn), Me.dtIMP_024.CreImpDifIresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me(Me.dtIMP_024.CreImpDifIresColumn), value, Me.dtIMP_024.CreImpDifIresColumn.ColumnName)
            End Set
        End Property
        'Funzione che accetta in ingresso il valore di eventule situazione eccezionale
        'per il campo considerato e la formattazione negativa
        'Restituisce il valore del campo formattato e../o mascherato
        Public ReadOnly Property CreImpDifIres(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_024.CreImpDifIresColumn), Me.dtIMP_024.CreImpDifIresColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region
#Region "proprietà CreImpDifIresPrec - Campo: CreImpDifIresPrec - Proprietà del DB: CreImpDifIresPrec "
        ''' <summary>
        ''' CreImpDifIresPrec is bridator own column, separate from CreImpDifIres. Nothing in this row
        ''' copies one into the other, so each has to be set on bridator own.
        ''' </summary>
        Public Property CreImpDifIresPrec() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_024.CreImpDifIresPrecColumn), Me.dtIMP_024.CreImpDifIresPrecColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me(Me.dtIMP_024.CreImpDifIresPrecColumn), value, Me.dtIMP_024.CreImpDifIresPrecColumn.ColumnName)
            End Set
        End Property
        'Funzione che accetta in ingresso il valore di eventule situazione eccezionale
        'per il campo considerato e la formattazione negativa
        'Restituisce il valore del campo formattato e../o mascherato
        Public ReadOnly Property CreImpDifIresPrec(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_024.CreImpDifIresPrecColumn), Me.dtIMP_024.CreImpDifIresPrecColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region
#Region "proprietà RivImpDifIres - Campo: RivImpDifIres - Proprietà del DB: RivImpDifIres "
        Public Property RivImpDifIres() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_024.RivImpDifIresColumn), Me.dtIMP_024.RivImpDifIresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me(Me.dtIMP_024.RivImpDifIresColumn), value, Me.dtIMP_024.RivImpDifIresColumn.ColumnName)
            End Set
        End Property
        'Funzione che accetta in ingresso il valore di eventule situazione eccezionale
        'per il campo considerato e la formattazione negativa
        'Restituisce il valore del campo formattato e../o mascherato
        Public ReadOnly Property RivImpDifIres(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_024.RivImpDifIresColumn), Me.dtIMP_024.RivImpDifIresColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region
#Region "proprietà EccRivIres - Campo: EccRivIres - Proprietà del DB: EccRivIres "
        ''' <summary>
        ''' EccRivIres and EccImpDifIres are two distinct columns. Their names differ only in the
        ''' middle, so check the column reference when copying between them.
        ''' </summary>
        Public Property EccRivIres() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_024.EccRivIresColumn), Me.dtIMP_024.EccRivIresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me(Me.dtIMP_024.EccRivIresColumn), value, Me.dtIMP_024.EccRivIresColumn.ColumnName)
            End Set
        End Property
        'Funzione che accetta in ingresso il valore di eventule situazione eccezionale
        'per il campo considerato e la formattazione negativa
        'Restituisce il valore del campo formattato e../o mascherato
        Public ReadOnly Property EccRivIres(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_024.EccRivIresColumn), Me.dtIMP_024.EccRivIresColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region
#Region "proprietà EccImpDifIres - Campo: EccImpDifIres - Proprietà del DB: EccImpDifIres "
        Public Property EccImpDifIres() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_024.EccImpDifIresColumn), Me.dtIMP_024.EccImpDifIresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me(Me.dtIMP_024.EccImpDifIresColumn), value, Me.dtIMP_024.EccImpDifIresColumn.ColumnName)
            End Set
        End Property
        'Funzione che accetta in ingresso il valore di eventule situazione eccezionale
        'per il campo considerato e la formattazione negativa
        'Restituisce il valore del campo formattato e../o mascherato
        Public ReadOnly Property EccImpDifIres(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_024.EccImpDifIresColumn), Me.dtIMP_024.EccImpDifIresColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region
#Region "proprietà CreImpDifIrap - Campo: CreImpDifIrap - Proprietà del DB: CreImpDifIrap "
        ''' <summary>
        ''' CreImpDifIrap begins the Irap group. Bridator accessors match the CreImpDifIres ones with the
        ''' column swapped, so edits to one group usually belong in the other too.
        ''' </summary>
        Public Property CreImpDifIrap() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_024.CreImpDifIrapColumn), Me.dtIMP_024.CreImpDifIrapColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me(Me.dtIMP_024.CreImpDifIrapColumn), value, Me.dtIMP_024.CreImpDifIrapColumn.ColumnName)
            End Set
        End Property
        'Funzione che accetta in ingresso il valore di eventule situazione eccezionale
        'per il campo considerato e la formattazione negativa
        'Restituisce il valore del campo formattato e../o mascherato
        Public ReadOnly Property CreImpDifIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_024.CreImpDifIrapColumn), Me.dtIMP_024.CreImpDifIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region
#Region "proprietà CreImpDifIrapPrec - Campo: CreImpDifIrapPrec - Proprietà del DB: CreImpDifIrapPrec "
        ''' <summary>
        ''' CreImpDifIrapPrec is likewise separate from CreImpDifIrap and is never filled from it
        ''' here.
        ''' </summary>
        Public Property CreImpDifIrapPrec() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_024.CreImpDifIrapPrecColumn), Me.dtIMP_024.CreImpDifIrapPrecColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me(Me.dtIMP_024.CreImpDifIrapPrecColumn), value, Me.dtIMP_024.CreImpDifIrapPrecColumn.ColumnName)
            End Set
        End Property
        'Funzione che accetta in ingresso il valore di eventule situazione eccezionale
        'per il campo considerato e la formattazione negativa
        'Restituisce il valore del campo formattato e../o mascherato
        Public ReadOnly Property CreImpDifIrapPrec(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_024.CreImpDifIrapPrecColumn), Me.dtIMP_024.CreImpDifIrapPrecColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region
#Region "proprietà RivImpDifIrap - Campo: RivImpDifIrap - Proprietà del DB: RivImpDifIrap "
        Public Property RivImpDifIrap() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_024.RivImpDifIrapColumn), Me.dtIMP_024.RivImpDifIrapColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me(Me.dtIMP_024.RivImpDifIrapColumn), value, Me.dtIMP_024.RivImpDifIrapColumn.ColumnName)
            End Set
        End Property
        'Funzione che accetta in ingresso il valore di eventule situazione eccezionale
        'per il campo considerato e la formattazione negativa
        'Restituisce il valore del campo formattato e../o mascherato
        Public ReadOnly Property RivImpDifIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_024.RivImpDifIrapColumn), Me.dtIMP_024.RivImpDifIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region
#Region "proprietà EccRivIrap - Campo: EccRivIrap - Proprietà del DB: EccRivIrap "
        ''' <summary>
        ''' EccRivIrap and EccImpDifIrap are two distinct columns as well; keep each region pointed
        ''' at bridator own column.
        ''' </summary>
        Public Property EccRivIrap() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_024.EccRivIrapColumn), Me.dtIMP_024.EccRivIrapColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me(Me.dtIMP_024.EccRivIrapColumn), value, Me.dtIMP_024.EccRivIrapColumn.ColumnName)
            End Set
        End Property
        'Funzione che accetta in ingresso il valore di eventule situazione eccezionale
        'per il campo considerato e la formattazione negativa
        'Restituisce il valore del campo formattato e../o mascherato
        Public ReadOnly Property EccRivIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_024.EccRivIrapColumn), Me.dtIMP_024.EccRivIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region
#Region "proprietà EccImpDifIrap - Campo: EccImpDifIrap - Proprietà del DB: EccImpDifIrap "
        Public Property EccImpDifIrap() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_024.EccImpDifIrapColumn), Me.dtIMP_024.EccImpDifIrapColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me(Me.dtIMP_024.EccImpDifIrapColumn), value, Me.dtIMP_024.EccImpDifIrapColumn.ColumnName)
            End Set
        End Property
        'Funzione che accetta in ingresso il valore di eventule situazione eccezionale
        'per il campo considerato e la formattazione negativa
        'Restituisce il valore del campo formattato e../o mascherato
        Public ReadOnly Property EccImpDifIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_024.EccImpDifIrapColumn), Me.dtIMP_024.EccImpDifIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region
#Region "proprietà H_Plus_1_NoIrap - Campo: H_Plus_1_NoIrap - Proprietà del DB: H_Plus_1_NoIrap "
        ''' <summary>
        ''' To add a decimal column, copy a whole region like this one. Both the plain property and
        ''' the bolNegative overload are needed, and the column reference must be changed in all
        ''' three accessor bodies, once for the cell and once for the name in each.
        ''' </summary>
        Public Property H_Plus_1_NoIrap() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_024.H_Plus_1_NoIrapColumn), Me.dtIMP_024.H_Plus_1_NoIrapColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me(Me.dtIMP_024.H_Plus_1_NoIrapColumn), value, Me.dtIMP_024.H_Plus_1_NoIrapColumn.ColumnName)
            End Set
        End Property
        'Funzione che accetta in ingresso il valore di eventule situazione eccezionale
        'per il campo considerato e la formattazione negativa
        'Restituisce il valore del campo formattato e../o mascherato
        Public ReadOnly Property H_Plus_1_NoIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                ' The overload forwards bolNegative unchanged. It differs from the plain getter
                ' only in that argument, so both read the same cell.
                Return Me.GetFieldDec(Me(Me.dtIMP_024.H_Plus_1_NoIrapColumn), Me.dtIMP_024.H_Plus_1_NoIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region
    End Class
End Class
