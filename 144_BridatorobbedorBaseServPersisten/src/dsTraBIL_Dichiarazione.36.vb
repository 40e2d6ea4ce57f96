Option Strict Off
Option Explicit On

Imports System
Imports Microsoft.VisualBasic

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase


    Partial Public Class _BIL_005Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Public Property FILLER78() As Long
            Get
                ' On a row in the Deleted state this first read already throws, before any
                ' conversion or write-back. The cell is addressed through the DataColumn object,
                ' and the column name is passed to the helper separately as a string.
                Dim objValue As Object = Me(dtBIL_005.FILLER78Column)
                Dim objField As Long
                objField = GetFieldlong(objValue, dtBIL_005.FILLER78Column.ColumnName, False)
                ' The getter stores objValue back into the cell after converting it, so every read
                ' is also an assignment to the row and raises the table's ColumnChanging and
                ' ColumnChanged events, even when the value is unchanged. If GetFieldlong replaces
                ' objValue, that replacement stays in the row. This write must stay after the
                ' call: placed before it, it would only store the value just read.
                Me(dtBIL_005.FILLER78Column) = objValue
                Return objField
            End Get
            Set(ByVal Value As Long)
                Dim objValue As Object = Me(dtBIL_005.FILLER78Column)
                SetField(objValue, Value, dtBIL_005.FILLER78Column.ColumnName)
                ' The cell receives objValue as SetField leaves it, never Value directly, so what
                ' ends up in the row depends entirely on what SetField puts into objValue. The
                ' current content is read first because it is the value SetField is handed to work
                ' from.
                Me(dtBIL_005.FILLER78Column) = objValue
            End Set
        End Property
        ''' <summary>
        ''' Same column as the parameterless FILLER78, which is this getter with bolNegative fixed
        ''' to False. This overload is read-only, so every write goes through the parameterless
        ''' setter, which takes no flag.
        ''' </summary>
        Public ReadOnly Property FILLER78(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object = Me(dtBIL_005.FILLER78Column)
                Dim objField As Long
                ' The flag is passed straight through. The read and write-back are the same as in
                ' the parameterless getter, so the two getters can differ only in what
                ' GetFieldlong returns for the flag.
                objField = GetFieldlong(objValue, dtBIL_005.FILLER78Column.ColumnName, bolNegative)
                Me(dtBIL_005.FILLER78Column) = objValue
                Return objField
            End Get
        End Property

        ''' <summary>
        ''' Amounts are whole numbers held as Long. Under Option Strict Off a Double given to a
        ''' setter is converted implicitly with banker's rounding: 2.5 is stored as 2 and 3.5 as 4.
        ''' Round explicitly before assigning if another rule is wanted.
        ''' </summary>
        Public Property IMMValChiusura() As Long
            Get
                Dim objValue As Object = Me(dtBIL_005.IMMValChiusuraColumn)
                Dim objField As Long
                objField = GetFieldlong(objValue, dtBIL_005.IMMValChiusuraColumn.ColumnName, False)
                Me(dtBIL_005.IMMValChiusuraColumn) = objValue
                Return objField
            End Get
            Set(ByVal Value As Long)
                Dim objValue As Object = Me(dtBIL_005.IMMValChiusuraColumn)
                SetField(objValue, Value, dtBIL_005.IMMValChiusuraColumn.ColumnName)
                Me(dtBIL_005.IMMValChiusuraColumn) = objValue
            End Set
        End Property
        ''' <summary>
        ''' The value comes from the same cell as IMMValChiusura. Asking for the negative form
        ''' writes the cell back like any other read, so it marks the row just as a plain read does.
        ''' </summary>
        Public ReadOnly Property IMMValChiusura(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object = Me(dtBIL_005.IMMValChiusuraColumn)
                Dim objField As Long
                objField = GetFieldlong(objValue, dtBIL_005.IMMValChiusuraColumn.ColumnName, bolNegative)
                Me(dtBIL_005.IMMValChiusuraColumn) = objValue
                Return objField
            End Get
        End Property

        Public Property FinValChiusura() As Long
            Get
                Dim objValue As Object = Me(dtBIL_005.FinValChiusuraColumn)
                Dim objField As Long
                objField = GetFieldlong(objValue, dtBIL_005.FinValChiusuraColumn.ColumnName, False)
                Me(dtBIL_005.FinValChiusuraColumn) = objValue
                Return objField
            End Get
            Set(ByVal Value As Long)
                Dim objValue As Object = Me(dtBIL_005.FinValChiusuraColumn)
                SetField(objValue, Value, dtBIL_005.FinValChiusuraColumn.ColumnName)
                Me(dtBIL_005.FinValChiusuraColumn) = objValue
            End Set
        End Property
        Public ReadOnly Property FinValChiusura(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object = Me(dtBIL_005.FinValChiusuraColumn)
                Dim objField As Long
                objField = GetFieldlong(objValue, dtBIL_005.FinValChiusuraColumn.ColumnName, bolNegative)
                Me(dtBIL_005.FinValChiusuraColumn) = objValue
                Return objField
            End Get
        End Property

        Public Property RateoPassivo() As Long
            Get
                Dim objValue As Object = Me(dtBIL_005.RateoPassivoColumn)
                Dim objField As Long
                objField = GetFieldlong(objValue, dtBIL_005.RateoPassivoColumn.ColumnName, False)
                Me(dtBIL_005.RateoPassivoColumn) = objValue
                Return objField
            End Get
            Set(ByVal Value As Long)
                Dim objValue As Object = Me(dtBIL_005.RateoPassivoColumn)
                SetField(objValue, Value, dtBIL_005.RateoPassivoColumn.ColumnName)
                Me(dtBIL_005.RateoPassivoColumn) = objValue
            End Set
        End Property
        Public ReadOnly Property RateoPassivo(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object = Me(dtBIL_005.RateoPassivoColumn)
                Dim objField As Long
                objField = GetFieldlong(objValue, dtBIL_005.RateoPassivoColumn.ColumnName, bolNegative)
                Me(dtBIL_005.RateoPassivoColumn) = objValue
                Return objField
            End Get
        End Property

        Public Property RiscontoAttivo() As Long
            Get
                Dim objValue As Object = Me(dtBIL_005.RiscontoAttivoColumn)
                Dim objField As Long
                objField = GetFieldlong(objValue, dtBIL_005.RiscontoAttivoColumn.ColumnName, False)
                Me(dtBIL_005.RiscontoAttivoColumn) = objValue
                Return objField
            End Get
            Set(ByVal Value As Long)
                Dim objValue As Object = Me(dtBIL_005.RiscontoAttivoColumn)
                SetField(objValue, Value, dtBIL_005.RiscontoAttivoColumn.ColumnName)
                Me(dtBIL_005.RiscontoAttivoColumn) = objValue
            End Set
        End Property
        Public ReadOnly Property RiscontoAttivo(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object = Me(dtBIL_005.RiscontoAttivoColumn)
                Dim objField As Long
                objField = GetFieldlong(objValue, dtBIL_005.RiscontoAttivoColumn.ColumnName, bolNegative)
                Me(dtBIL_005.RiscontoAttivoColumn) = objValue
                Return objField
            End Get
        End Property


        ''' <summary>
        ''' Text columns go through GetFieldString, which takes no sign flag, so the comment and
        ''' intro texts have no bolNegative overload.
        ''' </summary>
        Public Property CommentoLocazione() As String
            Get
                Dim objValue As Object = Me(dtBIL_005.CommentoLocazioneColumn)
                Dim objField As String
                objField = GetFieldString(objValue, dtBIL_005.CommentoLocazioneColumn.ColumnName)
                Me(dtBIL_005.CommentoLocazioneColumn) = objValue
                Return objField
            End Get
            Set(ByVal Value As String)
                ' A text write follows the same read, SetField, write-back order as the numeric
                ' setters. The cell gets whatever SetField leaves in objValue.
                Dim objValue As Object = Me(dtBIL_005.CommentoLocazioneColumn)
                SetField(objValue, Value, dtBIL_005.CommentoLocazioneColumn.ColumnName)
                Me(dtBIL_005.CommentoLocazioneColumn) = objValue
            End Set
        End Property


        Public Property IntroImmFin() As String
            Get
                Dim objValue As Object = Me(dtBIL_005.IntroImmFinColumn)
                Dim objField As String
                objField = GetFieldString(objValue, dtBIL_005.IntroImmFinColumn.ColumnName)
                Me(dtBIL_005.IntroImmFinColumn) = objValue
                Return objField
            End Get
            Set(ByVal Value As String)
                Dim objValue As Object = Me(dtBIL_005.IntroImmFinColumn)
                SetField(objValue, Value, dtBIL_005.IntroImmFinColumn.ColumnName)
                Me(dtBIL_005.IntroImmFinColumn) = objValue
            End Set
        End Property

        Public Property IntroBIII() As String
            Get
                Dim objValue As Object = Me(dtBIL_005.IntroBIIIColumn)
                Dim objField As String
                objField = GetFieldString(objValue, dtBIL_005.IntroBIIIColumn.ColumnName)
                Me(dtBIL_005.IntroBIIIColumn) = objValue
                Return objField
            End Get
            Set(ByVal Value As String)
                Dim objValue As Object = Me(dtBIL_005.IntroBIIIColumn)
                SetField(objValue, Value, dtBIL_005.IntroBIIIColumn.ColumnName)
                Me(dtBIL_005.IntroBIIIColumn) = objValue
            End Set
        End Property


        Public Property BIII1a() As Long
            Get
                Dim objValue As Object = Me(dtBIL_005.BIII1aColumn)
                Dim objField As Long
                objField = GetFieldlong(objValue, dtBIL_005.BIII1aColumn.ColumnName, False)
                Me(dtBIL_005.BIII1aColumn) = objValue
                Return objField
            End Get
            Set(ByVal Value As Long)
                Dim objValue As Object = Me(dtBIL_005.BIII1aColumn)
                SetField(objValue, Value, dtBIL_005.BIII1aColumn.ColumnName)
                Me(dtBIL_005.BIII1aColumn) = objValue
            End Set
        End Property
        Public ReadOnly Property BIII1a(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object = Me(dtBIL_005.BIII1aColumn)
                Dim objField As Long
                objField = GetFieldlong(objValue, dtBIL_005.BIII1aColumn.ColumnName, bolNegative)
                Me(dtBIL_005.BIII1aColumn) = objValue
                Return objField
            End Get
        End Property

        Public Property Q_BIII1a() As Long
            Get
                Dim objValue As Object = Me(dtBIL_005.Q_BIII1aColumn)
                Dim objField As Long
                objField = GetFieldlong(objValue, dtBIL_005.Q_BIII1aColumn.ColumnName, False)
                Me(dtBIL_005.Q_BIII1aColumn) = objValue
                Return objField
            End Get
            Set(ByVal Value As Long)
                Dim objValue As Object = Me(dtBIL_005.Q_BIII1aColumn)
                SetField(objValue, Value, dtBIL_005.Q_BIII1aColumn.ColumnName)
                Me(dtBIL_005.Q_BIII1aColumn) = objValue
            End Set
        End Property
        Public ReadOnly Property Q_BIII1a(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object = Me(dtBIL_005.Q_BIII1aColumn)
                Dim objField As Long
                objField = GetFieldlong(objValue, dtBIL_005.Q_BIII1aColumn.ColumnName, bolNegative)
                Me(dtBIL_005.Q_BIII1aColumn) = objValue
                Return objField
            End Get
        End Property

        Public Property BIII1aIncre() As Long
            Get
                Dim objValue As Object = Me(dtBIL_005.BIII1aIncreColumn)
                Dim objField As Long
                objField = GetFieldlong(objValue, dtBIL_005.BIII1aIncreColumn.ColumnName, False)
                Me(dtBIL_005.BIII1aIncreColumn) = objValue
                Return objField
            End Get
            Set(ByVal Value As Long)
                Dim objValue As Object = Me(dtBIL_005.BIII1aIncreColumn)
                SetField(objValue, Value, dtBIL_005.BIII1aIncreColumn.ColumnName)
                Me(dtBIL_005.BIII1aIncreColumn) = objValue
            End Set
        End Property
        Public ReadOnly Property BIII1aIncre(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object = Me(dtBIL_005.BIII1aIncreColumn)
                Dim objField As Long
                objField = GetFieldlong(objValue, dtBIL_005.BIII1aIncreColumn.ColumnName, bolNegative)
                Me(dtBIL_005.BIII1aIncreColumn) = objValue
                Return objField
            End Get
        End Property

        Public Property BIII1aDecre() As Long
            Get
                Dim objValue As Object = Me(dtBIL_005.BIII1aDecreColumn)
                Dim objField As Long
                objField = GetFieldlong(objValue, dtBIL_005.BIII1aDecreColumn.ColumnName, False)
                Me(dtBIL_005.BIII1aDecreColumn) = objValue
                Return objField
            End Get
            Set(ByVal Value As Long)
                Dim objValue As Object = Me(dtBIL_005.BIII1aDecreColumn)
                SetField(objValue, Value, dtBIL_005.BIII1aDecreColumn.ColumnName)
                Me(dtBIL_005.BIII1aDecreColumn) = objValue
            End Set
        End Property
        Public ReadOnly Property BIII1aDecre(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object = Me(dtBIL_005.BIII1aDecreColumn)
                Dim objField As Long
                objField = GetFieldlong(objValue, dtBIL_005.BIII1aDecreColumn.ColumnName, bolNegative)
                Me(dtBIL_005.BIII1aDecreColumn) = objValue
                Return objField
            End Get
        End Property

        Public Property BIII1aSval() As Long
            Get
                Dim objValue As Object = Me(dtBIL_005.BIII1aSvalColumn)
                Dim objField As Long
                objField = GetFieldlong(objValue, dtBIL_005.BIII1aSvalColumn.ColumnName, False)
                Me(dtBIL_005.BIII1aSvalColumn) = objValue
                Return objField
            End Get
            Set(ByVal Value As Long)
                Dim objValue As Object = Me(dtBIL_005.BIII1aSvalColumn)
                SetField(objValue, Value, dtBIL_005.BIII1aSvalColumn.ColumnName)
                Me(dtBIL_005.BIII1aSvalColumn) = objValue
            End Set
        End Property
        Public ReadOnly Property BIII1aSval(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object = Me(dtBIL_005.BIII1aSvalColumn)
                Dim objField As Long
                objField = GetFieldlong(objValue, dtBIL_005.BIII1aSvalColumn.ColumnName, bolNegative)
                Me(dtBIL_005.BIII1aSvalColumn) = objValue
                Return objField
            End Get
        End Property

        Public Property BIII1aRival() As Long
            Get
                Dim objValue As Object = Me(dtBIL_005.BIII1aRivalColumn)
                Dim objField As Long
                objField = GetFieldlong(objValue, dtBIL_005.BIII1aRivalColumn.ColumnName, False)
                Me(dtBIL_005.BIII1aRivalColumn) = objValue
                Return objField
            End Get
            Set(ByVal Value As Long)
                Dim objValue As Object = Me(dtBIL_005.BIII1aRivalColumn)
                SetField(objValue, Value, dtBIL_005.BIII1aRivalColumn.ColumnName)
                Me(dtBIL_005.BIII1aRivalColumn) = objValue
            End Set
        End Property
        Public ReadOnly Property BIII1aRival(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object = Me(dtBIL_005.BIII1aRivalColumn)
                Dim objField As Long
                objField = GetFieldlong(objValue, dtBIL_005.BIII1aRivalColumn.ColumnName, bolNegative)
                Me(dtBIL_005.BIII1aRivalColumn) = objValue
                Return objField
            End Get
        End Property

        Public Property BIII1aRicla() As Long
            Get
                Dim objValue As Object = Me(dtBIL_005.BIII1aRiclaColumn)
                Dim objField As Long
                objField = GetFieldlong(objValue, dtBIL_005.BIII1aRiclaColumn.ColumnName, False)
                Me(dtBIL_005.BIII1aRiclaColumn) = objValue
                Return objField
            End Get
            Set(ByVal Value As Long)
                Dim objValue As Object = Me(dtBIL_005.BIII1aRiclaColumn)
                SetField(objValue, Value, dtBIL_005.BIII1aRiclaColumn.ColumnName)
                Me(dtBIL_005.BIII1aRiclaColumn) = objValue
            End Set
        End Property
        Public ReadOnly Property BIII1aRicla(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object = Me(dtBIL_005.BIII1aRiclaColumn)
                Dim objField As Long
                objField = GetFieldlong(objValue, dtBIL_005.BIII1aRiclaColumn.ColumnName, bolNegative)
                Me(dtBIL_005.BIII1aRiclaColumn) = objValue
                Return objField
            End Get
        End Property

        Public Property BIII1aAltreVar() As Long
            Get
                Dim objValue As Object = Me(dtBIL_005.BIII1aAltreVarColumn)
                Dim objField As Long
                objField = GetFieldlong(objValue, dtBIL_005.BIII1aAltreVarColumn.ColumnName, False)
                Me(dtBIL_005.BIII1aAltreVarColumn) = objValue
                Return objField
            End Get
            Set(ByVal Value As Long)
                Dim objValue As Object = Me(dtBIL_005.BIII1aAltreVarColumn)
                SetField(objValue, Value, dtBIL_005.BIII1aAltreVarColumn.ColumnName)
                Me(dtBIL_005.BIII1aAltreVarColumn) = objValue
            End Set
        End Property
        Public ReadOnly Property BIII1aAltreVar(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object = Me(dtBIL_005.BIII1aAltreVarColumn)
                Dim objField As Long
                objField = GetFieldlong(objValue, dtBIL_005.BIII1aAltreVarColumn.ColumnName, bolNegative)
                Me(dtBIL_005.BIII1aAltreVarColumn) = objValue
                Return objField
            End Get
        End Property

        ''' <summary>
        ''' The total is stored like any other column. No setter here updates it when BIII1aIncre,
        ''' BIII1aDecre, BIII1aSval, BIII1aRival, BIII1aRicla or BIII1aAltreVar change, so whoever
        ''' writes those must keep this total in step.
        ''' </summary>
        Public Property BIII1aTotVar() As Long
            Get
                Dim objValue As Object = Me(dtBIL_005.BIII1aTotVarColumn)
                Dim objField As Long
                objField = GetFieldlong(objValue, dtBIL_005.BIII1aTotVarColumn.ColumnName, False)
                Me(dtBIL_005.BIII1aTotVarColumn) = objValue
                Return objField
            End Get
            Set(ByVal Value As Long)
                Dim objValue As Object = Me(dtBIL_005.BIII1aTotVarColumn)
                SetField(objValue, Value, dtBIL_005.BIII1aTotVarColumn.ColumnName)
                Me(dtBIL_005.BIII1aTotVarColumn) = objValue
            End Set
        End Property
        Public ReadOnly Property BIII1aTotVar(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object = Me(dtBIL_005.BIII1aTotVarColumn)
                Dim objField As Long
                objField = GetFieldlong(objValue, dtBIL_005.BIII1aTotVarColumn.ColumnName, bolNegative)
                Me(dtBIL_005.BIII1aTotVarColumn) = objValue
                Return objField
            End Get
        End Property

        Public Property BIII1aCosto() As Long
            Get
                Dim objValue As Object = Me(dtBIL_005.BIII1aCostoColumn)
                Dim objField As Long
                objField = GetFieldlong(objValue, dtBIL_005.BIII1aCostoColumn.ColumnName, False)
                Me(dtBIL_005.BIII1aCostoColumn) = objValue
                Return objField
            End Get
            Set(ByVal Value As Long)
                Dim objValue As Object = Me(dtBIL_005.BIII1aCostoColumn)
                SetField(objValue, Value, dtBIL_005.BIII1aCostoColumn.ColumnName)
                Me(dtBIL_005.BIII1aCostoColumn) = objValue
            End Set
        End Property
        Public ReadOnly Property BIII1aCosto(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object = Me(dtBIL_005.BIII1aCostoColumn)
                Dim objField As Long
                objField = GetFieldlong(objValue, dtBIL_005.BIII1aCostoColumn.ColumnName, bolNegative)
                Me(dtBIL_005.BIII1aCostoColumn) = objValue
                Return objField
            End Get
        End Property


        ''' <summary>
        ''' Independent of BIII1aRival: setting either one never changes the other.
        ''' </summary>
        Public Property BIII1aRivalTot() As Long
            Get
                Dim objValue As Object = Me(dtBIL_005.BIII1aRivalTotColumn)
                Dim objField As Long
                objField = GetFieldlong(objValue, dtBIL_005.BIII1aRivalTotColumn.ColumnName, False)
                Me(dtBIL_005.BIII1aRivalTotColumn) = objValue
                Return objField
            End Get
            Set(ByVal Value As Long)
                Dim objValue As Object = Me(dtBIL_005.BIII1aRivalTotColumn)
                SetField(objValue, Value, dtBIL_005.BIII1aRivalTotColumn.ColumnName)
                Me(dtBIL_005.BIII1aRivalTotColumn) = objValue
            End Set
        End Property
        Public ReadOnly Property BIII1aRivalTot(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object = Me(dtBIL_005.BIII1aRivalTotColumn)
                Dim objField As Long
                objField = GetFieldlong(objValue, dtBIL_005.BIII1aRivalTotColumn.ColumnName, bolNegative)
                Me(dtBIL_005.BIII1aRivalTotColumn) = objValue
                Return objField
            End Get
        End Property

        ''' <summary>
        ''' Independent of BIII1aSval: setting either one never changes the other.
        ''' </summary>
        Public Property BIII1aSvalTot() As Long
            Get
                Dim objValue As Object = Me(dtBIL_005.BIII1aSvalTotColumn)
                Dim objField As Long
                objField = GetFieldlong(objValue, dtBIL_005.BIII1aSvalTotColumn.ColumnName, False)
                Me(dtBIL_005.BIII1aSvalTotColumn) = objValue
                Return objField
            End Get
            Set(ByVal Value As Long)
                Dim objValue As Object = Me(dtBIL_005.BIII1aSvalTotColumn)
                SetField(objValue, Value, dtBIL_005.BIII1aSvalTotColumn.ColumnName)
                Me(dtBIL_005.BIII1aSvalTotColumn) = objValue
            End Set
        End Property
        Public ReadOnly Property BIII1aSvalTot(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object = Me(dtBIL_005.BIII1aSvalTotColumn)
                Dim objField As Long
                objField = GetFieldlong(objValue, dtBIL_005.BIII1aSvalTotColumn.ColumnName, bolNegative)
                Me(dtBIL_005.BIII1aSvalTotColumn) = objValue
                Return objField
            End Get
        End Property

        ''' <summary>
        ''' The BIII1b properties repeat the BIII1a pattern. Each reads and writes only bridator own
        ''' column, so nothing links a BIII1b value to bridator BIII1a counterpart.
        ''' </summary>
        Public Property BIII1b() As Long
            Get
                Dim objValue As Object = Me(dtBIL_005.BIII1bColumn)
                Dim objField As Long
                objField = GetFieldlong(objValue, dtBIL_005.BIII1bColumn.ColumnName, False)
                Me(dtBIL_005.BIII1bColumn) = objValue
                Return objField
            End Get
            Set(ByVal Value As Long)
                Dim objValue As Object = Me(dtBIL_005.BIII1bColumn)
                SetField(objValue, Value, dtBIL_005.BIII1bColumn.ColumnName)
                Me(dtBIL_005.BIII1bColumn) = objValue
            End Set
        End Property
        Public ReadOnly Property BIII1b(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object = Me(dtBIL_005.BIII1bColumn)
                Dim objField As Long
                objField = GetFieldlong(objValue, dtBIL_005.BIII1bColumn.ColumnName, bolNegative)
                Me(dtBIL_005.BIII1bColumn) = objValue
                Return objField
            End Get
        End Property

        Public Property Q_BIII1b() As Long
            Get
                Dim objValue As Object = Me(dtBIL_005.Q_BIII1bColumn)
                Dim objField As Long
                objField = GetFieldlong(objValue, dtBIL_005.Q_BIII1bColumn.ColumnName, False)
                Me(dtBIL_005.Q_BIII1bColumn) = objValue
                Return objField
            End Get
            Set(ByVal Value As Long)
                Dim objValue As Object = Me(dtBIL_005.Q_BIII1bColumn)
                SetField(objValue, Value, dtBIL_005.Q_BIII1bColumn.ColumnName)
                Me(dtBIL_005.Q_BIII1bColumn) = objValue
            End Set
        End Property
        Public ReadOnly Property Q_BIII1b(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object = Me(dtBIL_005.Q_BIII1bColumn)
                Dim objField As Long
                objField = GetFieldlong(objValue, dtBIL_005.Q_BIII1bColumn.ColumnName, bolNegative)
                Me(dtBIL_005.Q_BIII1bColumn) = objValue
                Return objField
            End Get
        End Property

        Public Property BIII1bIncre() As Long
            Get
                Dim objValue As Object = Me(dtBIL_005.BIII1bIncreColumn)
                Dim objField As Long
                objField = GetFieldlong(objValue, dtBIL_005.BIII1bIncreColumn.ColumnName, False)
                Me(dtBIL_005.BIII1bIncreColumn) = objValue
                Return objField
            End Get
            Set(ByVal Value As Long)
                Dim objValue As Object = Me(dtBIL_005.BIII1bIncreColumn)
                SetField(objValue, Value, dtBIL_005.BIII1bIncreColumn.ColumnName)
                Me(dtBIL_005.BIII1bIncreColumn) = objValue
            End Set
        End Property
        Public ReadOnly Property BIII1bIncre(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object = Me(dtBIL_005.BIII1bIncreColumn)
                Dim objField As Long
                objField = GetFieldlong(objValue, dtBIL_005.BIII1bIncreColumn.ColumnName, bolNegative)
                Me(dtBIL_005.BIII1bIncreColumn) = objValue
                Return objField
            End Get
        End Property


    End Class

End Class
