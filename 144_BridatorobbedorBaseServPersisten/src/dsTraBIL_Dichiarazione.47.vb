Option Explicit On

Imports System
Imports System.Data

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_005Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Text columns are read through GetFieldString and written through SetField. Each call
        ''' passes both the current cell value and the column name.
        ''' </summary>
        Public Property CommentoAttivo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_005.CommentoAttivoColumn), Me.dtBIL_005.CommentoAttivoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dtBIL_005.CommentoAttivoColumn), Value, Me.dtBIL_005.CommentoAttivoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Exclusion flags are typed Short, not Boolean, and the setter accepts any Int16
        ''' value. Code that tests a flag must compare against the same values that are written
        ''' here.
        ''' </summary>
        Public Property EscludiBIIIGeo() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dtBIL_005.EscludiBIIIGeoColumn), Me.dtBIL_005.EscludiBIIIGeoColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me.Item(Me.dtBIL_005.EscludiBIIIGeoColumn), Value, Me.dtBIL_005.EscludiBIIIGeoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Short flag, stored and returned as given, with the same rule as EscludiBIIIGeo.
        ''' </summary>
        Public Property EscludiBIIIRetro() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dtBIL_005.EscludiBIIIRetroColumn), Me.dtBIL_005.EscludiBIIIRetroColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me.Item(Me.dtBIL_005.EscludiBIIIRetroColumn), Value, Me.dtBIL_005.EscludiBIIIRetroColumn.ColumnName)
            End Set
        End Property

        Public Property EscludiCIIGeo() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dtBIL_005.EscludiCIIGeoColumn), Me.dtBIL_005.EscludiCIIGeoColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me.Item(Me.dtBIL_005.EscludiCIIGeoColumn), Value, Me.dtBIL_005.EscludiCIIGeoColumn.ColumnName)
            End Set
        End Property

        Public Property EscludiCIIRetro() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dtBIL_005.EscludiCIIRetroColumn), Me.dtBIL_005.EscludiCIIRetroColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me.Item(Me.dtBIL_005.EscludiCIIRetroColumn), Value, Me.dtBIL_005.EscludiCIIRetroColumn.ColumnName)
            End Set
        End Property

        Public Property EscludiRatei() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dtBIL_005.EscludiRateiColumn), Me.dtBIL_005.EscludiRateiColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me.Item(Me.dtBIL_005.EscludiRateiColumn), Value, Me.dtBIL_005.EscludiRateiColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Short flag, stored and returned as given, with the same rule as EscludiBIIIGeo.
        ''' </summary>
        Public Property EscludiBIIIOltre5() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dtBIL_005.EscludiBIIIOltre5Column), Me.dtBIL_005.EscludiBIIIOltre5Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me.Item(Me.dtBIL_005.EscludiBIIIOltre5Column), Value, Me.dtBIL_005.EscludiBIIIOltre5Column.ColumnName)
            End Set
        End Property

        Public Property EscludiCIIOltre5() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dtBIL_005.EscludiCIIOltre5Column), Me.dtBIL_005.EscludiCIIOltre5Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me.Item(Me.dtBIL_005.EscludiCIIOltre5Column), Value, Me.dtBIL_005.EscludiCIIOltre5Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Lock markers are plain strings, passed through unchanged in both directions. Callers
        ''' reading and writing a marker must use the same text to mean locked.
        ''' </summary>
        Public Property BloccaB() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_005.BloccaBColumn), Me.dtBIL_005.BloccaBColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dtBIL_005.BloccaBColumn), Value, Me.dtBIL_005.BloccaBColumn.ColumnName)
            End Set
        End Property

        Public Property BloccaBI() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_005.BloccaBIColumn), Me.dtBIL_005.BloccaBIColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dtBIL_005.BloccaBIColumn), Value, Me.dtBIL_005.BloccaBIColumn.ColumnName)
            End Set
        End Property

        Public Property BloccaBII() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_005.BloccaBIIColumn), Me.dtBIL_005.BloccaBIIColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dtBIL_005.BloccaBIIColumn), Value, Me.dtBIL_005.BloccaBIIColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' String lock marker with the same rule as BloccaB.
        ''' </summary>
        Public Property BloccaBIII134() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_005.BloccaBIII134Column), Me.dtBIL_005.BloccaBIII134Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dtBIL_005.BloccaBIII134Column), Value, Me.dtBIL_005.BloccaBIII134Column.ColumnName)
            End Set
        End Property

        Public Property BloccaBIII2() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_005.BloccaBIII2Column), Me.dtBIL_005.BloccaBIII2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dtBIL_005.BloccaBIII2Column), Value, Me.dtBIL_005.BloccaBIII2Column.ColumnName)
            End Set
        End Property

        Public Property BloccaCII() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_005.BloccaCIIColumn), Me.dtBIL_005.BloccaCIIColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dtBIL_005.BloccaCIIColumn), Value, Me.dtBIL_005.BloccaCIIColumn.ColumnName)
            End Set
        End Property

        Public Property BloccaD() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_005.BloccaDColumn), Me.dtBIL_005.BloccaDColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dtBIL_005.BloccaDColumn), Value, Me.dtBIL_005.BloccaDColumn.ColumnName)
            End Set
        End Property

        Public Property BloccaOneriFin() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_005.BloccaOneriFinColumn), Me.dtBIL_005.BloccaOneriFinColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dtBIL_005.BloccaOneriFinColumn), Value, Me.dtBIL_005.BloccaOneriFinColumn.ColumnName)
            End Set
        End Property

        Public Property ImmobVendita() As Long
            Get
                ' Passing False keeps the stored sign, so this getter and ImmobVendita(False)
                ' always return the same amount.
                Return Me.GetFieldLong(Me.Item(Me.dtBIL_005.ImmobVenditaColumn), Me.dtBIL_005.ImmobVenditaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' The setter stores Value exactly as given. A value read through the True
                ' overload and written back here is saved with bridator sign flipped, so write back
                ' only what the parameterless getter returned.
                Me.SetField(Me.Item(Me.dtBIL_005.ImmobVenditaColumn), Value, Me.dtBIL_005.ImmobVenditaColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload of ImmobVendita. The argument chooses whether the stored amount
        ''' comes back with bridator sign reversed. For example, a stored 1500 read with True gives
        ''' -1500. There is no matching setter, so the reversal applies only to reading and
        ''' never changes the row.
        ''' </summary>
        Public ReadOnly Property ImmobVendita(ByVal bolNegative As Boolean) As Long
            Get
                ' Reads the same column as the parameterless getter. Only the sign argument
                ' differs.
                Return Me.GetFieldLong(Me.Item(Me.dtBIL_005.ImmobVenditaColumn), Me.dtBIL_005.ImmobVenditaColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' Stored and written unchanged, like ImmobVendita. Only the read-only overload below
        ''' can return it with the sign reversed.
        ''' </summary>
        Public Property ImmobVenditaVar() As Long
            Get
                Return Me.GetFieldLong(Me.Item(Me.dtBIL_005.ImmobVenditaVarColumn), Me.dtBIL_005.ImmobVenditaVarColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dtBIL_005.ImmobVenditaVarColumn), Value, Me.dtBIL_005.ImmobVenditaVarColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Same pairing as ImmobVendita: the plain getter always passes False, and this
        ''' overload lets the caller ask for the reversed sign. Writing a reversed value back
        ''' through the setter flips the stored sign.
        ''' </summary>
        Public ReadOnly Property ImmobVenditaVar(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldLong(Me.Item(Me.dtBIL_005.ImmobVenditaVarColumn), Me.dtBIL_005.ImmobVenditaVarColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Text field that sits beside the ImmobVendita amount. It is stored separately, so
        ''' changing the amount does not touch it.
        ''' </summary>
        Public Property IntroImmobVendita() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_005.IntroImmobVenditaColumn), Me.dtBIL_005.IntroImmobVenditaColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dtBIL_005.IntroImmobVenditaColumn), Value, Me.dtBIL_005.IntroImmobVenditaColumn.ColumnName)
            End Set
        End Property

        Public Property CommImmobVendita() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_005.CommImmobVenditaColumn), Me.dtBIL_005.CommImmobVenditaColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dtBIL_005.CommImmobVenditaColumn), Value, Me.dtBIL_005.CommImmobVenditaColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Free text held in bridator own column, read and written like the other string fields.
        ''' </summary>
        Public Property DettCIII7_Memo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_005.DettCIII7_MemoColumn), Me.dtBIL_005.DettCIII7_MemoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dtBIL_005.DettCIII7_MemoColumn), Value, Me.dtBIL_005.DettCIII7_MemoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' String lock marker with the same rule as BloccaB.
        ''' </summary>
        Public Property BloccaLocFin() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_005.BloccaLocFinColumn), Me.dtBIL_005.BloccaLocFinColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dtBIL_005.BloccaLocFinColumn), Value, Me.dtBIL_005.BloccaLocFinColumn.ColumnName)
            End Set
        End Property

        Public Property BloccaValImm() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_005.BloccaValImmColumn), Me.dtBIL_005.BloccaValImmColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dtBIL_005.BloccaValImmColumn), Value, Me.dtBIL_005.BloccaValImmColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The _I and _C suffixes make these separate columns. Setting one marker leaves the
        ''' others untouched.
        ''' </summary>
        Public Property BloccaPartContr_I() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_005.BloccaPartContr_IColumn), Me.dtBIL_005.BloccaPartContr_IColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dtBIL_005.BloccaPartContr_IColumn), Value, Me.dtBIL_005.BloccaPartContr_IColumn.ColumnName)
            End Set
        End Property

        Public Property BloccaPartColl_I() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_005.BloccaPartColl_IColumn), Me.dtBIL_005.BloccaPartColl_IColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dtBIL_005.BloccaPartColl_IColumn), Value, Me.dtBIL_005.BloccaPartColl_IColumn.ColumnName)
            End Set
        End Property

        Public Property BloccaPartContr_C() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_005.BloccaPartContr_CColumn), Me.dtBIL_005.BloccaPartContr_CColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dtBIL_005.BloccaPartContr_CColumn), Value, Me.dtBIL_005.BloccaPartContr_CColumn.ColumnName)
            End Set
        End Property

        Public Property BloccaPartColl_C() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_005.BloccaPartColl_CColumn), Me.dtBIL_005.BloccaPartColl_CColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dtBIL_005.BloccaPartColl_CColumn), Value, Me.dtBIL_005.BloccaPartColl_CColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' The Q_..._Abb amounts follow the same pattern as ImmobVendita: a read/write property
        ''' with the stored sign, plus a read-only overload that can reverse it.
        ''' </summary>
        Public Property Q_BI_Abb() As Long
            Get
                Return Me.GetFieldLong(Me.Item(Me.dtBIL_005.Q_BI_AbbColumn), Me.dtBIL_005.Q_BI_AbbColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dtBIL_005.Q_BI_AbbColumn), Value, Me.dtBIL_005.Q_BI_AbbColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' With True the amount comes back negated, e.g. 200 becomes -200. Do not feed that
        ''' result to the Q_BI_Abb setter, or the stored sign flips.
        ''' </summary>
        Public ReadOnly Property Q_BI_Abb(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldLong(Me.Item(Me.dtBIL_005.Q_BI_AbbColumn), Me.dtBIL_005.Q_BI_AbbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q_BII_Abb() As Long
            Get
                Return Me.GetFieldLong(Me.Item(Me.dtBIL_005.Q_BII_AbbColumn), Me.dtBIL_005.Q_BII_AbbColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dtBIL_005.Q_BII_AbbColumn), Value, Me.dtBIL_005.Q_BII_AbbColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only sign-choosing view of Q_BII_Abb. The same write-back rule applies as for
        ''' Q_BI_Abb.
        ''' </summary>
        Public ReadOnly Property Q_BII_Abb(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldLong(Me.Item(Me.dtBIL_005.Q_BII_AbbColumn), Me.dtBIL_005.Q_BII_AbbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q_BIII_Abb() As Long
            Get
                Return Me.GetFieldLong(Me.Item(Me.dtBIL_005.Q_BIII_AbbColumn), Me.dtBIL_005.Q_BIII_AbbColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dtBIL_005.Q_BIII_AbbColumn), Value, Me.dtBIL_005.Q_BIII_AbbColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only sign-choosing view of Q_BIII_Abb. The same write-back rule applies as for
        ''' Q_BI_Abb.
        ''' </summary>
        Public ReadOnly Property Q_BIII_Abb(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldLong(Me.Item(Me.dtBIL_005.Q_BIII_AbbColumn), Me.dtBIL_005.Q_BIII_AbbColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same amount pattern as the Q_..._Abb properties. The plain getter always passes
        ''' False.
        ''' </summary>
        Public Property BITotAmmoConto() As Long
            Get
                Return Me.GetFieldLong(Me.Item(Me.dtBIL_005.BITotAmmoContoColumn), Me.dtBIL_005.BITotAmmoContoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dtBIL_005.BITotAmmoContoColumn), Value, Me.dtBIL_005.BITotAmmoContoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Passing True returns the stored total with bridator sign reversed. The row itself is left
        ''' unchanged.
        ''' </summary>
        Public ReadOnly Property BITotAmmoConto(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldLong(Me.Item(Me.dtBIL_005.BITotAmmoContoColumn), Me.dtBIL_005.BITotAmmoContoColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
