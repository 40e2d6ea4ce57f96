Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_027
    Inherits DataSetBase

#Region "Table Adapters"
#End Region

#Region "Nested Classes"

    Partial Public Class _750_027Row
        Inherits DataRowBase

#Region "R4_ImpEstCorr"
        ''' <summary>
        ''' This column has only this read-only reader in this class, so nothing here writes it.
        ''' </summary>
        Public ReadOnly Property [R4_ImpEstCorr](ByVal bolNegative As Boolean) As Long
            Get
                ' bolNegative is passed straight to GetFieldlong, and that method decides how
                ' the sign affects the value returned.
                Return Me.GetFieldlong(Me(dt750_027.R4_ImpEstCorrColumn), dt750_027.R4_ImpEstCorrColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "R4_ImpEstPrec"
        ''' <summary>
        ''' Each amount has two readers. This one passes False, so it gives the same value as
        ''' the overload below called with False.
        ''' </summary>
        Public Property [R4_ImpEstPrec]() As Long
            Get
                ' The column name is passed alongside the column itself, and GetFieldlong
                ' receives both.
                Return Me.GetFieldlong(Me(dt750_027.R4_ImpEstPrecColumn), dt750_027.R4_ImpEstPrecColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' The value is stored as given. No sign handling happens on the way in,
                ' whatever flag a reader later passes.
                Me.SetField(Me(dt750_027.R4_ImpEstPrecColumn), value, dt750_027.R4_ImpEstPrecColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' VB overloads a property by bridator parameter list, so R4_ImpEstPrec and
        ''' R4_ImpEstPrec(True) both compile. Only the form without an argument can be assigned
        ''' to; this form is read-only.
        ''' </summary>
        Public ReadOnly Property [R4_ImpEstPrec](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.R4_ImpEstPrecColumn), dt750_027.R4_ImpEstPrecColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "R4_UtiDistr"
        ''' <summary>
        ''' Same pattern as R4_ImpEstPrec: a Long getter and setter, plus a read-only overload
        ''' that takes bolNegative.
        ''' </summary>
        Public Property [R4_UtiDistr]() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.R4_UtiDistrColumn), dt750_027.R4_UtiDistrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_027.R4_UtiDistrColumn), value, dt750_027.R4_UtiDistrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [R4_UtiDistr](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.R4_UtiDistrColumn), dt750_027.R4_UtiDistrColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "R4_Imposta"
        ''' <summary>
        ''' Same pattern as R4_ImpEstPrec. Read it through the overload when a sign-aware value
        ''' is needed.
        ''' </summary>
        Public Property [R4_Imposta]() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.R4_ImpostaColumn), dt750_027.R4_ImpostaColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_027.R4_ImpostaColumn), value, dt750_027.R4_ImpostaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [R4_Imposta](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.R4_ImpostaColumn), dt750_027.R4_ImpostaColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "R4_QuaRif"
        ''' <summary>
        ''' The setter limits this code to the values 0 through 8, and reports any other value
        ''' to the user instead of storing it.
        ''' </summary>
        Public Property R4_QuaRif() As Short
            Get
                ' The getter does no range check. A value put into the column by any other
                ' route is returned as it is, even outside 0 to 8.
                Return Me.GetFieldShort(Me(dt750_027.R4_QuaRifColumn), dt750_027.R4_QuaRifColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' Allowed codes are matched as substrings of the pipe-separated list. A Short
                ' prints without separators, so only 0 through 8 match; 10 gives "10" and -1
                ' gives "-1", and neither appears in the list. Any two-digit entry added to
                ' the list would also make bridator single digits pass, since "12" contains both
                ' "1" and "2".
                If Not "0|1|2|3|4|5|6|7|8".Contains(value.ToString()) Then
                    ' A rejection shows a modal box and returns nothing to the caller, with no
                    ' exception and no flag. Code that assigns this property in a loop or with
                    ' no user present stops at the dialog until someone dismisses it.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna R4_QuaRif della tabella 750_027", value.ToString()), MsgBoxStyle.OkOnly)
                    ' Leaving here keeps whatever code was stored before, so after a rejected
                    ' assignment the row still holds the old code, not the new one.
                    Exit Property
                End If
                ' This line runs only for codes 0 through 8.
                Me.SetField(Me(dt750_027.R4_QuaRifColumn), value, dt750_027.R4_QuaRifColumn.ColumnName)
            End Set
        End Property

#End Region

#Region "ReddMinRidRF"
        ''' <summary>
        ''' The ReddMinRid amounts follow the same pair of a plain Long property and a read-only
        ''' overload that takes bolNegative.
        ''' </summary>
        Public Property ReddMinRidRF() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddMinRidRFColumn), dt750_027.ReddMinRidRFColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_027.ReddMinRidRFColumn), value, dt750_027.ReddMinRidRFColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ReddMinRidRF(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddMinRidRFColumn), dt750_027.ReddMinRidRFColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "ReddMinRidRG"
        Public Property [ReddMinRidRG]() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddMinRidRGColumn), dt750_027.ReddMinRidRGColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_027.ReddMinRidRGColumn), value, dt750_027.ReddMinRidRGColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [ReddMinRidRG](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddMinRidRGColumn), dt750_027.ReddMinRidRGColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "ReddMinRidRH"
        Public Property ReddMinRidRH() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddMinRidRHColumn), dt750_027.ReddMinRidRHColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_027.ReddMinRidRHColumn), value, dt750_027.ReddMinRidRHColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ReddMinRidRH(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddMinRidRHColumn), dt750_027.ReddMinRidRHColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "ReddMinRidTOT"
        ''' <summary>
        ''' Stored in bridator own column. Nothing in this class adds RF, RG and RH to produce it, so
        ''' writing those three does not change this value.
        ''' </summary>
        Public Property ReddMinRidTOT() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddMinRidTOTColumn), dt750_027.ReddMinRidTOTColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_027.ReddMinRidTOTColumn), value, dt750_027.ReddMinRidTOTColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ReddMinRidTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddMinRidTOTColumn), dt750_027.ReddMinRidTOTColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "N14DaRGPerd_Ires"
        ''' <summary>
        ''' The _Ires amounts from here on repeat the same shape: the plain getter passes False
        ''' and the setter writes the value without change.
        ''' </summary>
        Public Property [N14DaRGPerd_Ires]() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.N14DaRGPerd_IresColumn), dt750_027.N14DaRGPerd_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_027.N14DaRGPerd_IresColumn), value, dt750_027.N14DaRGPerd_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [N14DaRGPerd_Ires](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.N14DaRGPerd_IresColumn), dt750_027.N14DaRGPerd_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "N14DaRFPerd_Ires"
        Public Property [N14DaRFPerd_Ires]() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.N14DaRFPerd_IresColumn), dt750_027.N14DaRFPerd_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_027.N14DaRFPerd_IresColumn), value, dt750_027.N14DaRFPerd_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [N14DaRFPerd_Ires](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.N14DaRFPerd_IresColumn), dt750_027.N14DaRFPerd_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "N14DaRFPerdIll_Ires"
        Public Property [N14DaRFPerdIll_Ires]() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.N14DaRFPerdIll_IresColumn), dt750_027.N14DaRFPerdIll_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_027.N14DaRFPerdIll_IresColumn), value, dt750_027.N14DaRFPerdIll_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [N14DaRFPerdIll_Ires](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.N14DaRFPerdIll_IresColumn), dt750_027.N14DaRFPerdIll_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "N14DaRD15Perd_Ires"
        Public Property [N14DaRD15Perd_Ires]() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.N14DaRD15Perd_IresColumn), dt750_027.N14DaRD15Perd_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_027.N14DaRD15Perd_IresColumn), value, dt750_027.N14DaRD15Perd_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [N14DaRD15Perd_Ires](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.N14DaRD15Perd_IresColumn), dt750_027.N14DaRD15Perd_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "N14DaRF64Perd_Ires"
        Public Property [N14DaRF64Perd_Ires]() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.N14DaRF64Perd_IresColumn), dt750_027.N14DaRF64Perd_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_027.N14DaRF64Perd_IresColumn), value, dt750_027.N14DaRF64Perd_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [N14DaRF64Perd_Ires](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.N14DaRF64Perd_IresColumn), dt750_027.N14DaRF64Perd_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "N14DaRG32Perd_Ires"
        Public Property [N14DaRG32Perd_Ires]() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.N14DaRG32Perd_IresColumn), dt750_027.N14DaRG32Perd_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_027.N14DaRG32Perd_IresColumn), value, dt750_027.N14DaRG32Perd_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [N14DaRG32Perd_Ires](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.N14DaRG32Perd_IresColumn), dt750_027.N14DaRG32Perd_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "N14DaRH10Perd_Ires"
        Public Property [N14DaRH10Perd_Ires]() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.N14DaRH10Perd_IresColumn), dt750_027.N14DaRH10Perd_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_027.N14DaRH10Perd_IresColumn), value, dt750_027.N14DaRH10Perd_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [N14DaRH10Perd_Ires](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.N14DaRH10Perd_IresColumn), dt750_027.N14DaRH10Perd_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "N14DiPeriodo_Ires"
        ''' <summary>
        ''' Same shape as the other _Ires amounts. The overload below is the only way to read
        ''' this column with a sign flag.
        ''' </summary>
        Public Property [N14DiPeriodo_Ires]() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.N14DiPeriodo_IresColumn), dt750_027.N14DiPeriodo_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_027.N14DiPeriodo_IresColumn), value, dt750_027.N14DiPeriodo_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [N14DiPeriodo_Ires](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.N14DiPeriodo_IresColumn), dt750_027.N14DiPeriodo_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "N14Piena_Ires"
        Public Property [N14Piena_Ires]() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.N14Piena_IresColumn), dt750_027.N14Piena_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_027.N14Piena_IresColumn), value, dt750_027.N14Piena_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [N14Piena_Ires](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.N14Piena_IresColumn), dt750_027.N14Piena_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "N14LavAut_Ires"
        Public Property [N14LavAut_Ires]() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.N14LavAut_IresColumn), dt750_027.N14LavAut_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_027.N14LavAut_IresColumn), value, dt750_027.N14LavAut_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [N14LavAut_Ires](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.N14LavAut_IresColumn), dt750_027.N14LavAut_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "S45ReddImpr_Ires"
        ''' <summary>
        ''' The S45 amounts use the same two readers and one setter as the amounts above.
        ''' </summary>
        Public Property S45ReddImpr_Ires() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.S45ReddImpr_IresColumn), dt750_027.S45ReddImpr_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_027.S45ReddImpr_IresColumn), value, dt750_027.S45ReddImpr_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45ReddImpr_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.S45ReddImpr_IresColumn), dt750_027.S45ReddImpr_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "S45RendUt_Ires"
        Public Property S45RendUt_Ires() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.S45RendUt_IresColumn), dt750_027.S45RendUt_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_027.S45RendUt_IresColumn), value, dt750_027.S45RendUt_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45RendUt_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.S45RendUt_IresColumn), dt750_027.S45RendUt_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "S45EccCreIrap_Ires"
        ''' <summary>
        ''' Same pattern. The setter stores any Long, including negative values, without a
        ''' check.
        ''' </summary>
        Public Property S45EccCreIrap_Ires() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.S45EccCreIrap_IresColumn), dt750_027.S45EccCreIrap_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_027.S45EccCreIrap_IresColumn), value, dt750_027.S45EccCreIrap_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45EccCreIrap_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.S45EccCreIrap_IresColumn), dt750_027.S45EccCreIrap_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

    End Class

#End Region

End Class
