Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _BIL_008Row
        Inherits DataRowBase

        Public Property AliqDiffTempImpPrec() As Decimal
            Get
                ' bolNegative is fixed to False here. Callers that need the True reading must use
                ' the overload below, since the setter has no such argument.
                Return Me.GetFieldDec(Me(Me.dtBIL_008.AliqDiffTempImpPrecColumn), Me.dtBIL_008.AliqDiffTempImpPrecColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                ' The value is handed to SetField as received. No bolNegative is applied on write,
                ' so a value read with bolNegative = True should not be written back through this
                ' setter unchanged.
                Me.SetField(Me(Me.dtBIL_008.AliqDiffTempImpPrecColumn), Value, Me.dtBIL_008.AliqDiffTempImpPrecColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This overload shares bridator column with the property above, whose getter is this one with
        ''' bolNegative fixed to False. If the column is renamed or swapped, change both.
        ''' </summary>
        Public ReadOnly Property AliqDiffTempImpPrec(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_008.AliqDiffTempImpPrecColumn), Me.dtBIL_008.AliqDiffTempImpPrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Flags are Short, not Boolean, so callers compare them as numbers. Their getters take no
        ''' bolNegative argument.
        ''' </summary>
        Public Property FlagAliqDiffTempImpP() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_008.FlagAliqDiffTempImpPColumn), Me.dtBIL_008.FlagAliqDiffTempImpPColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(Me.dtBIL_008.FlagAliqDiffTempImpPColumn), Value, Me.dtBIL_008.FlagAliqDiffTempImpPColumn.ColumnName)
            End Set
        End Property

        Public Property AliqDiffTempDedPrec() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_008.AliqDiffTempDedPrecColumn), Me.dtBIL_008.AliqDiffTempDedPrecColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me(Me.dtBIL_008.AliqDiffTempDedPrecColumn), Value, Me.dtBIL_008.AliqDiffTempDedPrecColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AliqDiffTempDedPrec(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_008.AliqDiffTempDedPrecColumn), Me.dtBIL_008.AliqDiffTempDedPrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property FlagAliqDiffTempDedP() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_008.FlagAliqDiffTempDedPColumn), Me.dtBIL_008.FlagAliqDiffTempDedPColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(Me.dtBIL_008.FlagAliqDiffTempDedPColumn), Value, Me.dtBIL_008.FlagAliqDiffTempDedPColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' In this pair and the two that follow, the flag property comes before bridator rate, the
        ''' reverse of the AliqDiffTemp pairs. Each flag is bridator own column, and nothing here ties
        ''' bridator value to the rate's.
        ''' </summary>
        Public Property FlagAliqUtiPerdPrec() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_008.FlagAliqUtiPerdPrecColumn), Me.dtBIL_008.FlagAliqUtiPerdPrecColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(Me.dtBIL_008.FlagAliqUtiPerdPrecColumn), Value, Me.dtBIL_008.FlagAliqUtiPerdPrecColumn.ColumnName)
            End Set
        End Property
        Public Property AliqUtiPerdPrec() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_008.AliqUtiPerdPrecColumn), Me.dtBIL_008.AliqUtiPerdPrecColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me(Me.dtBIL_008.AliqUtiPerdPrecColumn), Value, Me.dtBIL_008.AliqUtiPerdPrecColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AliqUtiPerdPrec(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_008.AliqUtiPerdPrecColumn), Me.dtBIL_008.AliqUtiPerdPrecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FlagAliqAbbattiPrec() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_008.FlagAliqAbbattiPrecColumn), Me.dtBIL_008.FlagAliqAbbattiPrecColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(Me.dtBIL_008.FlagAliqAbbattiPrecColumn), Value, Me.dtBIL_008.FlagAliqAbbattiPrecColumn.ColumnName)
            End Set
        End Property
        Public Property AliqAbbattiPrec() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_008.AliqAbbattiPrecColumn), Me.dtBIL_008.AliqAbbattiPrecColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me(Me.dtBIL_008.AliqAbbattiPrecColumn), Value, Me.dtBIL_008.AliqAbbattiPrecColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AliqAbbattiPrec(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_008.AliqAbbattiPrecColumn), Me.dtBIL_008.AliqAbbattiPrecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FlagAliqEffIresPrec() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_008.FlagAliqEffIresPrecColumn), Me.dtBIL_008.FlagAliqEffIresPrecColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(Me.dtBIL_008.FlagAliqEffIresPrecColumn), Value, Me.dtBIL_008.FlagAliqEffIresPrecColumn.ColumnName)
            End Set
        End Property
        Public Property AliqEffIresPrec() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_008.AliqEffIresPrecColumn), Me.dtBIL_008.AliqEffIresPrecColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me(Me.dtBIL_008.AliqEffIresPrecColumn), Value, Me.dtBIL_008.AliqEffIresPrecColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AliqEffIresPrec(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_008.AliqEffIresPrecColumn), Me.dtBIL_008.AliqEffIresPrecColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This is free text with no bolNegative overload. It is read with GetFieldString like
        ''' CommCE and the other String columns.
        ''' </summary>
        Public Property CommImposte() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_008.CommImposteColumn), Me.dtBIL_008.CommImposteColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_008.CommImposteColumn), Value, Me.dtBIL_008.CommImposteColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Although it sits next to the tax comment, this is a Short value read with GetFieldShort,
        ''' like the flags.
        ''' </summary>
        Public Property DaImpostePerd() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_008.DaImpostePerdColumn), Me.dtBIL_008.DaImpostePerdColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(Me.dtBIL_008.DaImpostePerdColumn), Value, Me.dtBIL_008.DaImpostePerdColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This is a String column even though it sits among the numeric previous-year values, so
        ''' it is read with GetFieldString rather than a numeric helper.
        ''' </summary>
        Public Property CheckAnnoPrec() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_008.CheckAnnoPrecColumn), Me.dtBIL_008.CheckAnnoPrecColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_008.CheckAnnoPrecColumn), Value, Me.dtBIL_008.CheckAnnoPrecColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is a Long column. The plain getter passes False and the overload below forwards
        ''' bolNegative, the same pattern the Decimal rates use.
        ''' </summary>
        Public Property PFCorAmmEs() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.PFCorAmmEsColumn), Me.dtBIL_008.PFCorAmmEsColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtBIL_008.PFCorAmmEsColumn), Value, Me.dtBIL_008.PFCorAmmEsColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property PFCorAmmEs(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.PFCorAmmEsColumn), Me.dtBIL_008.PFCorAmmEsColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property PFCorAmmPre() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.PFCorAmmPreColumn), Me.dtBIL_008.PFCorAmmPreColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtBIL_008.PFCorAmmPreColumn), Value, Me.dtBIL_008.PFCorAmmPreColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property PFCorAmmPre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.PFCorAmmPreColumn), Me.dtBIL_008.PFCorAmmPreColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The total is stored in bridator own column. Nothing here derives it from PFCorAmmEs or
        ''' PFCorAmmPre, so writing those does not update it.
        ''' </summary>
        Public Property PFCorTotPerFisc() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.PFCorTotPerFiscColumn), Me.dtBIL_008.PFCorTotPerFiscColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtBIL_008.PFCorTotPerFiscColumn), Value, Me.dtBIL_008.PFCorTotPerFiscColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property PFCorTotPerFisc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.PFCorTotPerFiscColumn), Me.dtBIL_008.PFCorTotPerFiscColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Each PFCor column is read and written on bridator own. Changing one has no effect on the
        ''' others within this row.
        ''' </summary>
        Public Property PFCorAmmNuovo() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.PFCorAmmNuovoColumn), Me.dtBIL_008.PFCorAmmNuovoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtBIL_008.PFCorAmmNuovoColumn), Value, Me.dtBIL_008.PFCorAmmNuovoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property PFCorAmmNuovo(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.PFCorAmmNuovoColumn), Me.dtBIL_008.PFCorAmmNuovoColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Unlike the other PFCor values, which are Long and read with GetFieldlong, this one is
        ''' Decimal and read with GetFieldDec. Keep the setter's Value type and the overload's
        ''' return type in step with it.
        ''' </summary>
        Public Property PFCorPerNuovo() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_008.PFCorPerNuovoColumn), Me.dtBIL_008.PFCorPerNuovoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me(Me.dtBIL_008.PFCorPerNuovoColumn), Value, Me.dtBIL_008.PFCorPerNuovoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property PFCorPerNuovo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_008.PFCorPerNuovoColumn), Me.dtBIL_008.PFCorPerNuovoColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property PFCorImpNuovo() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.PFCorImpNuovoColumn), Me.dtBIL_008.PFCorImpNuovoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtBIL_008.PFCorImpNuovoColumn), Value, Me.dtBIL_008.PFCorImpNuovoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property PFCorImpNuovo(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.PFCorImpNuovoColumn), Me.dtBIL_008.PFCorImpNuovoColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' This is a String column read with GetFieldString, kept separate from CommImposte.
        ''' </summary>
        Public Property CommCE() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_008.CommCEColumn), Me.dtBIL_008.CommCEColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_008.CommCEColumn), Value, Me.dtBIL_008.CommCEColumn.ColumnName)
            End Set
        End Property

        'Flag per escludere esportazione a Geo
        Public Property EscludiAGeo() As Short
            Get
                ' This is read and written as Short like the other Escludi flags, with no
                ' bolNegative overload.
                Return Me.GetFieldShort(Me(Me.dtBIL_008.EscludiAGeoColumn), Me.dtBIL_008.EscludiAGeoColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(Me.dtBIL_008.EscludiAGeoColumn), Value, Me.dtBIL_008.EscludiAGeoColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Each Escludi column is independent. Setting one here does not touch the others or
        ''' EscludiAGeo.
        ''' </summary>
        Public Property EscludiProv() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_008.EscludiProvColumn), Me.dtBIL_008.EscludiProvColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(Me.dtBIL_008.EscludiProvColumn), Value, Me.dtBIL_008.EscludiProvColumn.ColumnName)
            End Set
        End Property
        Public Property EscludiAltriProv() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_008.EscludiAltriProvColumn), Me.dtBIL_008.EscludiAltriProvColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(Me.dtBIL_008.EscludiAltriProvColumn), Value, Me.dtBIL_008.EscludiAltriProvColumn.ColumnName)
            End Set
        End Property
        Public Property EscludiIntOn() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_008.EscludiIntOnColumn), Me.dtBIL_008.EscludiIntOnColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(Me.dtBIL_008.EscludiIntOnColumn), Value, Me.dtBIL_008.EscludiIntOnColumn.ColumnName)
            End Set
        End Property
        Public Property EscludiInt() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_008.EscludiIntColumn), Me.dtBIL_008.EscludiIntColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(Me.dtBIL_008.EscludiIntColumn), Value, Me.dtBIL_008.EscludiIntColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This is held as a String rather than as a Short flag like the Escludi columns, so it is
        ''' read with GetFieldString and has no bolNegative overload.
        ''' </summary>
        Public Property BloccaRicCat() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_008.BloccaRicCatColumn), Me.dtBIL_008.BloccaRicCatColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_008.BloccaRicCatColumn), Value, Me.dtBIL_008.BloccaRicCatColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This column is separate from BloccaRicCat. The two are read and written independently,
        ''' and nothing here keeps them in step.
        ''' </summary>
        Public Property BloccaRicCat2() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_008.BloccaRicCat2Column), Me.dtBIL_008.BloccaRicCat2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_008.BloccaRicCat2Column), Value, Me.dtBIL_008.BloccaRicCat2Column.ColumnName)
            End Set
        End Property

    End Class

End Class
