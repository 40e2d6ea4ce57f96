Option Strict Off
Option Explicit On

Partial Public Class dsTraIMP_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase


    Partial Public Class _IMP_072Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' This is the only amount with no parameterless read/write form. Callers can read it but
        ''' cannot assign it through this row class, and every read has to pass bolNegative
        ''' explicitly.
        ''' </summary>
        Public ReadOnly Property SocAgr1094(ByVal bolNegative As Boolean) As Long
            Get
                ' The value is read from this row by column object, and the column name is passed
                ' alongside as a separate argument, so both must refer to the same column.
                Return Me.GetFieldlong(Me(Me.dtIMP_072.SocAgr1094Column), Me.dtIMP_072.SocAgr1094Column.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' Amounts follow one pattern from here on. The parameterless property reads with
        ''' bolNegative set to False and writes through SetField. The overload that takes
        ''' bolNegative is read-only, so CorrIVA(False) returns the same value as CorrIVA.
        ''' </summary>
        Public Property CorrIVA() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.CorrIVAColumn), Me.dtIMP_072.CorrIVAColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' The setter passes the column and bridator name in the same order the getter uses. If
                ' a field is added by copying this pattern, both references must be changed
                ' together.
                Me.SetField(Me(Me.dtIMP_072.CorrIVAColumn), Value, Me.dtIMP_072.CorrIVAColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload is told apart from the one above only by bridator argument. CorrIVA with no
        ''' argument resolves to the read/write form, and CorrIVA(True) resolves to this one, which
        ''' has no setter.
        ''' </summary>
        Public ReadOnly Property CorrIVA(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.CorrIVAColumn), Me.dtIMP_072.CorrIVAColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' This total is a stored column like the others. Nothing in this class adds component
        ''' fields into it, so writing a component leaves the total as it was until the total is
        ''' assigned as well.
        ''' </summary>
        Public Property RedDetTOT() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.RedDetTOTColumn), Me.dtIMP_072.RedDetTOTColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.RedDetTOTColumn), Value, Me.dtIMP_072.RedDetTOTColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RedDetTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.RedDetTOTColumn), Me.dtIMP_072.RedDetTOTColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property ReddTerreni() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.ReddTerreniColumn), Me.dtIMP_072.ReddTerreniColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.ReddTerreniColumn), Value, Me.dtIMP_072.ReddTerreniColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ReddTerreni(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.ReddTerreniColumn), Me.dtIMP_072.ReddTerreniColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property ReddFabb() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.ReddFabbColumn), Me.dtIMP_072.ReddFabbColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.ReddFabbColumn), Value, Me.dtIMP_072.ReddFabbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ReddFabb(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.ReddFabbColumn), Me.dtIMP_072.ReddFabbColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' Flags are read with GetFieldShort, which takes no bolNegative argument, so flags have no
        ''' signed overload. Under Option Strict Off, a Long assigned here narrows to Short
        ''' implicitly, and a value outside the Short range raises an overflow at run time instead
        ''' of being truncated.
        ''' </summary>
        Public Property TerrFabbr_Flag() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_072.TerrFabbr_FlagColumn), Me.dtIMP_072.TerrFabbr_FlagColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(Me.dtIMP_072.TerrFabbr_FlagColumn), Value, Me.dtIMP_072.TerrFabbr_FlagColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' This total is stored, not derived. Setting ReddTerreni or ReddFabb does not change it.
        ''' </summary>
        Public Property ReddImmobiliTOT() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.ReddImmobiliTOTColumn), Me.dtIMP_072.ReddImmobiliTOTColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.ReddImmobiliTOTColumn), Value, Me.dtIMP_072.ReddImmobiliTOTColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ReddImmobiliTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.ReddImmobiliTOTColumn), Me.dtIMP_072.ReddImmobiliTOTColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property SpeImmobili() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.SpeImmobiliColumn), Me.dtIMP_072.SpeImmobiliColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.SpeImmobiliColumn), Value, Me.dtIMP_072.SpeImmobiliColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property SpeImmobili(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.SpeImmobiliColumn), Me.dtIMP_072.SpeImmobiliColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property RicAltro() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.RicAltroColumn), Me.dtIMP_072.RicAltroColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.RicAltroColumn), Value, Me.dtIMP_072.RicAltroColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RicAltro(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.RicAltroColumn), Me.dtIMP_072.RicAltroColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property AdegParStudi() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.AdegParStudiColumn), Me.dtIMP_072.AdegParStudiColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.AdegParStudiColumn), Value, Me.dtIMP_072.AdegParStudiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AdegParStudi(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.AdegParStudiColumn), Me.dtIMP_072.AdegParStudiColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property RicNoAnnotati() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.RicNoAnnotatiColumn), Me.dtIMP_072.RicNoAnnotatiColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.RicNoAnnotatiColumn), Value, Me.dtIMP_072.RicNoAnnotatiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RicNoAnnotati(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.RicNoAnnotatiColumn), Me.dtIMP_072.RicNoAnnotatiColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property Rim92_92b_93_94() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.Rim92_92b_93_94Column), Me.dtIMP_072.Rim92_92b_93_94Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.Rim92_92b_93_94Column), Value, Me.dtIMP_072.Rim92_92b_93_94Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Rim92_92b_93_94(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.Rim92_92b_93_94Column), Me.dtIMP_072.Rim92_92b_93_94Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property CompAmmNoCorr() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.CompAmmNoCorrColumn), Me.dtIMP_072.CompAmmNoCorrColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.CompAmmNoCorrColumn), Value, Me.dtIMP_072.CompAmmNoCorrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CompAmmNoCorr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.CompAmmNoCorrColumn), Me.dtIMP_072.CompAmmNoCorrColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property AltriInt() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.AltriIntColumn), Me.dtIMP_072.AltriIntColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.AltriIntColumn), Value, Me.dtIMP_072.AltriIntColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AltriInt(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.AltriIntColumn), Me.dtIMP_072.AltriIntColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' This flag follows the same Short rules as TerrFabbr_Flag: there is no bolNegative
        ''' overload, and out-of-range values overflow on assignment.
        ''' </summary>
        Public Property FlagArt96() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_072.FlagArt96Column), Me.dtIMP_072.FlagArt96Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(Me.dtIMP_072.FlagArt96Column), Value, Me.dtIMP_072.FlagArt96Column.ColumnName)
            End Set
        End Property


        Public Property IntArt_96_61() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.IntArt_96_61Column), Me.dtIMP_072.IntArt_96_61Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.IntArt_96_61Column), Value, Me.dtIMP_072.IntArt_96_61Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IntArt_96_61(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.IntArt_96_61Column), Me.dtIMP_072.IntArt_96_61Column.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' IntTOT is stored as given. This class never sums AltriInt or IntArt_96_61 into it, so
        ''' keeping it consistent is up to the caller.
        ''' </summary>
        Public Property IntTOT() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.IntTOTColumn), Me.dtIMP_072.IntTOTColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.IntTOTColumn), Value, Me.dtIMP_072.IntTOTColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IntTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.IntTOTColumn), Me.dtIMP_072.IntTOTColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property AltreImpInd() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.AltreImpIndColumn), Me.dtIMP_072.AltreImpIndColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.AltreImpIndColumn), Value, Me.dtIMP_072.AltreImpIndColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AltreImpInd(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.AltreImpIndColumn), Me.dtIMP_072.AltreImpIndColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property OneriInded() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.OneriIndedColumn), Me.dtIMP_072.OneriIndedColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.OneriIndedColumn), Value, Me.dtIMP_072.OneriIndedColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property OneriInded(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.OneriIndedColumn), Me.dtIMP_072.OneriIndedColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property OneriDedRedd() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.OneriDedReddColumn), Me.dtIMP_072.OneriDedReddColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.OneriDedReddColumn), Value, Me.dtIMP_072.OneriDedReddColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property OneriDedRedd(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.OneriDedReddColumn), Me.dtIMP_072.OneriDedReddColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property OneriAltro() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.OneriAltroColumn), Me.dtIMP_072.OneriAltroColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.OneriAltroColumn), Value, Me.dtIMP_072.OneriAltroColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property OneriAltro(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.OneriAltroColumn), Me.dtIMP_072.OneriAltroColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property Oneri_c1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.Oneri_c1Column), Me.dtIMP_072.Oneri_c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.Oneri_c1Column), Value, Me.dtIMP_072.Oneri_c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Oneri_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.Oneri_c1Column), Me.dtIMP_072.Oneri_c1Column.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' OneriTOT is also a plain stored value. Assigning any of the Oneri components above
        ''' leaves it untouched.
        ''' </summary>
        Public Property OneriTOT() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.OneriTOTColumn), Me.dtIMP_072.OneriTOTColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.OneriTOTColumn), Value, Me.dtIMP_072.OneriTOTColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property OneriTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.OneriTOTColumn), Me.dtIMP_072.OneriTOTColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
