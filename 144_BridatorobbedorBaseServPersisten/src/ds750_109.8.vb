Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

Imports System
Imports System.Data

Partial Public Class ds750_109
    Inherits DataSetBase

    Partial Public Class _750_109Row
        Inherits DataRowBase

#Region " class level proprieta' "

        ''' <summary>
        ''' The sign flag is handed unchanged to GetFieldlong, and any effect it has on the
        ''' returned amount is decided there.
        ''' </summary>
        Public ReadOnly Property T96c1_Ecc_Ins(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T96c1_Ecc_InsColumn), Me.dt750_109.T96c1_Ecc_InsColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The parameterless getter always passes False for the sign flag. It matches the
        ''' overload below only when the caller of that overload also passes False.
        ''' </summary>
        Public Property T96c2_Ecc_Ins() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T96c2_Ecc_InsColumn), Me.dt750_109.T96c2_Ecc_InsColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T96c2_Ecc_InsColumn), Value, Me.dt750_109.T96c2_Ecc_InsColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload is read-only, and the setter above takes no sign flag. Writes to this
        ''' column therefore go through SetField the same way whichever getter is later used to
        ''' read it.
        ''' </summary>
        Public ReadOnly Property T96c2_Ecc_Ins(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T96c2_Ecc_InsColumn), Me.dt750_109.T96c2_Ecc_InsColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T96c3_Ecc_Ins() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T96c3_Ecc_InsColumn), Me.dt750_109.T96c3_Ecc_InsColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T96c3_Ecc_InsColumn), Value, Me.dt750_109.T96c3_Ecc_InsColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T96c3_Ecc_Ins(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T96c3_Ecc_InsColumn), Me.dt750_109.T96c3_Ecc_InsColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T96c4_Ecc_Ins() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T96c4_Ecc_InsColumn), Me.dt750_109.T96c4_Ecc_InsColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T96c4_Ecc_InsColumn), Value, Me.dt750_109.T96c4_Ecc_InsColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T96c4_Ecc_Ins(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T96c4_Ecc_InsColumn), Me.dt750_109.T96c4_Ecc_InsColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T96c1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T96c1Column), Me.dt750_109.T96c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T96c1Column), Value, Me.dt750_109.T96c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T96c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T96c1Column), Me.dt750_109.T96c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T96c2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T96c2Column), Me.dt750_109.T96c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T96c2Column), Value, Me.dt750_109.T96c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T96c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T96c2Column), Me.dt750_109.T96c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T96c3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T96c3Column), Me.dt750_109.T96c3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T96c3Column), Value, Me.dt750_109.T96c3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T96c3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T96c3Column), Me.dt750_109.T96c3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T96c4() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T96c4Column), Me.dt750_109.T96c4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T96c4Column), Value, Me.dt750_109.T96c4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T96c4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T96c4Column), Me.dt750_109.T96c4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T96c5() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T96c5Column), Me.dt750_109.T96c5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T96c5Column), Value, Me.dt750_109.T96c5Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T96c5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T96c5Column), Me.dt750_109.T96c5Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This column is read with GetFieldShort, which takes no sign flag, so it has no
        ''' overload for reading a negative value.
        ''' </summary>
        Public Property NumModCrypto() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_109.NumModCryptoColumn), Me.dt750_109.NumModCryptoColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(Me.dt750_109.NumModCryptoColumn), Value, Me.dt750_109.NumModCryptoColumn.ColumnName)
            End Set
        End Property

        Public Property TotImpDaVers_VIII() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.TotImpDaVers_VIIIColumn), Me.dt750_109.TotImpDaVers_VIIIColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.TotImpDaVers_VIIIColumn), Value, Me.dt750_109.TotImpDaVers_VIIIColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotImpDaVers_VIII(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.TotImpDaVers_VIIIColumn), Me.dt750_109.TotImpDaVers_VIIIColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The instalment columns are Decimal and go through GetFieldDec, so fractional amounts
        ''' are kept. The other amount columns in this row are whole-number Long values read
        ''' through GetFieldlong.
        ''' </summary>
        Public Property RataI_IS_VIII() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_109.RataI_IS_VIIIColumn), Me.dt750_109.RataI_IS_VIIIColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me(Me.dt750_109.RataI_IS_VIIIColumn), Value, Me.dt750_109.RataI_IS_VIIIColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload follows the same sign-flag pattern as the Long amounts, routed through
        ''' GetFieldDec instead.
        ''' </summary>
        Public ReadOnly Property RataI_IS_VIII(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_109.RataI_IS_VIIIColumn), Me.dt750_109.RataI_IS_VIIIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RataII_2_VIII() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_109.RataII_2_VIIIColumn), Me.dt750_109.RataII_2_VIIIColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me(Me.dt750_109.RataII_2_VIIIColumn), Value, Me.dt750_109.RataII_2_VIIIColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RataII_2_VIII(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_109.RataII_2_VIIIColumn), Me.dt750_109.RataII_2_VIIIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RataIII_2_VIII() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_109.RataIII_2_VIIIColumn), Me.dt750_109.RataIII_2_VIIIColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me(Me.dt750_109.RataIII_2_VIIIColumn), Value, Me.dt750_109.RataIII_2_VIIIColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RataIII_2_VIII(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_109.RataIII_2_VIIIColumn), Me.dt750_109.RataIII_2_VIIIColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The note columns go through GetFieldString with no sign flag. GetFieldString decides
        ''' how an empty or DBNull cell comes back.
        ''' </summary>
        Public Property Annota1() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_109.Annota1Column), Me.dt750_109.Annota1Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_109.Annota1Column), Value, Me.dt750_109.Annota1Column.ColumnName)
            End Set
        End Property

        Public Property Annota2() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_109.Annota2Column), Me.dt750_109.Annota2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_109.Annota2Column), Value, Me.dt750_109.Annota2Column.ColumnName)
            End Set
        End Property

        Public Property Annota3() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_109.Annota3Column), Me.dt750_109.Annota3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_109.Annota3Column), Value, Me.dt750_109.Annota3Column.ColumnName)
            End Set
        End Property

        Public Property Annota4() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_109.Annota4Column), Me.dt750_109.Annota4Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_109.Annota4Column), Value, Me.dt750_109.Annota4Column.ColumnName)
            End Set
        End Property

        Public Property Annota5() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_109.Annota5Column), Me.dt750_109.Annota5Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_109.Annota5Column), Value, Me.dt750_109.Annota5Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This and T32DiCui are Long amounts with the same pair of getters, so the plain
        ''' getter always reads with the sign flag set to False.
        ''' </summary>
        Public Property T31DiCui() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T31DiCuiColumn), Me.dt750_109.T31DiCuiColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T31DiCuiColumn), Value, Me.dt750_109.T31DiCuiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T31DiCui(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T31DiCuiColumn), Me.dt750_109.T31DiCuiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T32DiCui() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T32DiCuiColumn), Me.dt750_109.T32DiCuiColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T32DiCuiColumn), Value, Me.dt750_109.T32DiCuiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T32DiCui(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T32DiCuiColumn), Me.dt750_109.T32DiCuiColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' In this row, Calc_T34 is the only column whose setter checks bridator input before
        ''' writing.
        ''' </summary>
        Public Property Calc_T34() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_109.Calc_T34Column), Me.dt750_109.Calc_T34Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' The check is a substring test against "0|1", not a lookup in a list. The
                ' text of a Short never contains the pipe, so only 0 and 1 pass, and values
                ' such as -1, 2 or 10 are rejected. If more choices are added to this string,
                ' any run of digits inside a listed value would also pass. For example,
                ' listing 12 would let 2 through.
                If Not ("0|1".Contains(Value.ToString())) Then
                    ' A rejected value is reported only through a modal message box, so this
                    ' setter must run where a UI can show one. It raises no exception, and the
                    ' caller cannot tell that the write was refused.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_T34 della tabella 750_109", Value.ToString()))
                    ' Returning here skips SetField, so the column keeps the value it held
                    ' before the rejected assignment.
                    Return
                End If
                ' Only 0 or 1 reach the row through this setter.
                Me.SetField(Me(Me.dt750_109.Calc_T34Column), Value, Me.dt750_109.Calc_T34Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This and T102c2 follow the same Long pattern, with an extra read-only overload that
        ''' takes the sign flag.
        ''' </summary>
        Public Property T102EccImpSost() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T102EccImpSostColumn), Me.dt750_109.T102EccImpSostColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T102EccImpSostColumn), Value, Me.dt750_109.T102EccImpSostColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T102EccImpSost(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T102EccImpSostColumn), Me.dt750_109.T102EccImpSostColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T102c2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T102c2Column), Me.dt750_109.T102c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T102c2Column), Value, Me.dt750_109.T102c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T102c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T102c2Column), Me.dt750_109.T102c2Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Sys_NumArc is written through the same SetField path as the form fields, with no
        ''' further checks in this setter.
        ''' </summary>
        Public Property Sys_NumArc() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_109.Sys_NumArcColumn), Me.dt750_109.Sys_NumArcColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_109.Sys_NumArcColumn), Value, Me.dt750_109.Sys_NumArcColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Sys_Identity is read as Integer through GetFieldInt, unlike the Long amount columns,
        ''' and it has no sign-flag overload.
        ''' </summary>
        Public Property Sys_Identity() As Integer
            Get
                Return Me.GetFieldInt(Me(Me.dt750_109.Sys_IdentityColumn), Me.dt750_109.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                Me.SetField(Me(Me.dt750_109.Sys_IdentityColumn), Value, Me.dt750_109.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

#End Region

    End Class
End Class
