Imports Bridator.Framework.Base.Serv_DefBase
Imports System.Data
Imports System


Partial Public Class ds750_034
    Inherits DataSetBase

    Partial Public Class _750_034Row
        Inherits DataRowBase

#Region "Metodi di accesso alle Colonne"


        ''' <summary>
        ''' Read-only: the sign option is a parameter, and none of the parameterized properties in
        ''' this row has a setter. The caller's flag goes to GetFieldlong unchanged.
        ''' </summary>
        Public Overloads ReadOnly Property SezII_Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.SezII_RimbColumn), dt750_034.SezII_RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Choice field stored as a Short. Reads go through GetFieldShort, and writes accept only
        ''' the codes listed in the setter.
        ''' </summary>
        Public Property X35EsoneroGar() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(dt750_034.X35EsoneroGarColumn), dt750_034.X35EsoneroGarColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' The allowed codes are found by a substring test on the list. Short.ToString
                ' yields only digits and an optional minus sign. The only digit runs in "0|1|3|4"
                ' are single characters, so exactly 0, 1, 3 and 4 pass, while 2, 13 or -1 do not.
                ' Adding a two-digit code to this list would also let through each shorter run
                ' inside it.
                If "0|1|3|4".Contains(value.ToString) Then
                    MyBase.SetField(MyBase.Item(dt750_034.X35EsoneroGarColumn), value, dt750_034.X35EsoneroGarColumn.ColumnName)
                Else
                    ' A rejected value leaves the column as it was and raises no exception, so the
                    ' caller cannot tell from the call that the write was skipped. MsgBox is
                    ' modal, so the setter does not return until the box is closed.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna X35EsoneroGar della tabella 750_034", value.ToString))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Signature and flag fields are plain strings with no check on content. Any value,
        ''' including an empty string, goes straight to SetField.
        ''' </summary>
        Public Property X35Firma() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_034.X35FirmaColumn), dt750_034.X35FirmaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(dt750_034.X35FirmaColumn), value, dt750_034.X35FirmaColumn.ColumnName)
            End Set
        End Property

        Public Property X35Interpello() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_034.X35InterpelloColumn), dt750_034.X35InterpelloColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(dt750_034.X35InterpelloColumn), value, dt750_034.X35InterpelloColumn.ColumnName)
            End Set
        End Property

        Public Property X35_A() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_034.X35_AColumn), dt750_034.X35_AColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(dt750_034.X35_AColumn), value, dt750_034.X35_AColumn.ColumnName)
            End Set
        End Property

        Public Property X35_B() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_034.X35_BColumn), dt750_034.X35_BColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(dt750_034.X35_BColumn), value, dt750_034.X35_BColumn.ColumnName)
            End Set
        End Property

        Public Property X35_C() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_034.X35_CColumn), dt750_034.X35_CColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(dt750_034.X35_CColumn), value, dt750_034.X35_CColumn.ColumnName)
            End Set
        End Property

        Public Property X35Firma_2() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_034.X35Firma_2Column), dt750_034.X35Firma_2Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(dt750_034.X35Firma_2Column), value, dt750_034.X35Firma_2Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Count field stored as a Short. Unlike the two choice fields, bridator setter accepts any
        ''' Short value.
        ''' </summary>
        Public Property NumModSezIV() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(dt750_034.NumModSezIVColumn), dt750_034.NumModSezIVColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                MyBase.SetField(MyBase.Item(dt750_034.NumModSezIVColumn), value, dt750_034.NumModSezIVColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The parameterless getter always passes False as the sign flag, so it returns the same as
        ''' TotSez_IV(False). Only this form can be assigned; the flagged form is for reading. The
        ''' same pairing repeats for every Long and Decimal amount below.
        ''' </summary>
        Public Overloads Property TotSez_IV() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.TotSez_IVColumn), dt750_034.TotSez_IVColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_034.TotSez_IVColumn), value, dt750_034.TotSez_IVColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The flag is handed to GetFieldlong as given; this row adds no sign handling of bridator own.
        ''' </summary>
        Public Overloads ReadOnly Property TotSez_IV(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.TotSez_IVColumn), dt750_034.TotSez_IVColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property X51Ecc() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X51EccColumn), dt750_034.X51EccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_034.X51EccColumn), value, dt750_034.X51EccColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property X51Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X51EccColumn), dt750_034.X51EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property X51DiCui() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X51DiCuiColumn), dt750_034.X51DiCuiColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_034.X51DiCuiColumn), value, dt750_034.X51DiCuiColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property X51DiCui(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X51DiCuiColumn), dt750_034.X51DiCuiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property X51Rit() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X51RitColumn), dt750_034.X51RitColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_034.X51RitColumn), value, dt750_034.X51RitColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property X51Rit(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X51RitColumn), dt750_034.X51RitColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property X51CreRimb() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X51CreRimbColumn), dt750_034.X51CreRimbColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_034.X51CreRimbColumn), value, dt750_034.X51CreRimbColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property X51CreRimb(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X51CreRimbColumn), dt750_034.X51CreRimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property X51CreUt() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X51CreUtColumn), dt750_034.X51CreUtColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_034.X51CreUtColumn), value, dt750_034.X51CreUtColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property X51CreUt(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X51CreUtColumn), dt750_034.X51CreUtColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property Irap_Cred() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.Irap_CredColumn), dt750_034.Irap_CredColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_034.Irap_CredColumn), value, dt750_034.Irap_CredColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property Irap_Cred(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.Irap_CredColumn), dt750_034.Irap_CredColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property Irap_Ecc() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.Irap_EccColumn), dt750_034.Irap_EccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_034.Irap_EccColumn), value, dt750_034.Irap_EccColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property Irap_Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.Irap_EccColumn), dt750_034.Irap_EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property Irap_Rimb() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.Irap_RimbColumn), dt750_034.Irap_RimbColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_034.Irap_RimbColumn), value, dt750_034.Irap_RimbColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property Irap_Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.Irap_RimbColumn), dt750_034.Irap_RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property Irap_Comp() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.Irap_CompColumn), dt750_034.Irap_CompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_034.Irap_CompColumn), value, dt750_034.Irap_CompColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property Irap_Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.Irap_CompColumn), dt750_034.Irap_CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Second choice field: same pattern as X35EsoneroGar, but the allowed codes are 0, 1 and
        ''' 2.
        ''' </summary>
        Public Property RipTributi() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(dt750_034.RipTributiColumn), dt750_034.RipTributiColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' Same substring test as X35EsoneroGar. With Short input only 0, 1 and 2 pass, so
                ' 12, 21 or 10 are rejected.
                If "0|1|2".Contains(value.ToString) Then
                    MyBase.SetField(MyBase.Item(dt750_034.RipTributiColumn), value, dt750_034.RipTributiColumn.ColumnName)
                Else
                    ' As with X35EsoneroGar, an out-of-range value is reported only through the
                    ' message box, and the stored value stays unchanged.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna RipTributi della tabella 750_034", value.ToString))
                End If
            End Set
        End Property

        ''' <summary>
        ''' The F24 credit totals, IS90 and the ImpSos amounts are Decimal and read through
        ''' GetFieldDec, so they can hold fractional parts. The amounts above are Long and hold
        ''' whole numbers only.
        ''' </summary>
        Public Overloads Property TotCreF24_RX() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.TotCreF24_RXColumn), dt750_034.TotCreF24_RXColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_034.TotCreF24_RXColumn), value, dt750_034.TotCreF24_RXColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property TotCreF24_RX(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.TotCreF24_RXColumn), dt750_034.TotCreF24_RXColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property TotCreF24_IQ() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.TotCreF24_IQColumn), dt750_034.TotCreF24_IQColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_034.TotCreF24_IQColumn), value, dt750_034.TotCreF24_IQColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property TotCreF24_IQ(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.TotCreF24_IQColumn), dt750_034.TotCreF24_IQColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property IS90() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.IS90Column), dt750_034.IS90Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_034.IS90Column), value, dt750_034.IS90Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property IS90(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.IS90Column), dt750_034.IS90Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property TotCreF24() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.TotCreF24Column), dt750_034.TotCreF24Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_034.TotCreF24Column), value, dt750_034.TotCreF24Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property TotCreF24(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.TotCreF24Column), dt750_034.TotCreF24Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property ImpSosRidEsPrec() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSosRidEsPrecColumn), dt750_034.ImpSosRidEsPrecColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_034.ImpSosRidEsPrecColumn), value, dt750_034.ImpSosRidEsPrecColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSosRidEsPrec(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSosRidEsPrecColumn), dt750_034.ImpSosRidEsPrecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property ImpSosRidEsCorr() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSosRidEsCorrColumn), dt750_034.ImpSosRidEsCorrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_034.ImpSosRidEsCorrColumn), value, dt750_034.ImpSosRidEsCorrColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSosRidEsCorr(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSosRidEsCorrColumn), dt750_034.ImpSosRidEsCorrColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "Metodi di navigazione fra tabelle Collegate"

#End Region


    End Class 'Fine della Parte Personalizzabile della classe _750_034Row

End Class
