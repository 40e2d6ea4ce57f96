Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Periodo
    Inherits DataSetBase
    Partial Public Class _BIL_001Row
        Inherits DataRowBase

        ''' <summary>
        ''' TipoDich is the only property in this row whose setter checks the value. TipoDichIrap,
        ''' TipoDichCNM, TipoDichSemp770 and the Prg sequence numbers accept any Int16.
        ''' </summary>
        Public Property TipoDich() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_001.TipoDichColumn), Me.dtBIL_001.TipoDichColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                ' This is a substring test, but it still accepts exactly 0 to 5 because every
                ' digit in the list is separated by "|". For example, 12 becomes "12", which never
                ' appears since "1" and "2" are not adjacent. Likewise, -1 becomes "-1" and is
                ' rejected.
                If Not "0|1|2|3|4|5".Contains(value.ToString) Then
                    ' A rejected value only raises a modal message box, which blocks until a user
                    ' closes it. The column keeps bridator previous value and no exception reaches the
                    ' caller, so the caller cannot tell from the setter whether the write
                    ' happened.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoDich della tabella BIL_001", value.ToString))
                Else
                    ' The column is written only for an accepted code. Any range change must be
                    ' made in the list above as well as in the combo this message refers to.
                    Me.SetField(Me(Me.dtBIL_001.TipoDichColumn), value, Me.dtBIL_001.TipoDichColumn.ColumnName)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Unlike TipoDich, this setter stores any Int16 without a check, including negatives and
        ''' values outside the codes used for TipoDich.
        ''' </summary>
        Public Property TipoDichIrap() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_001.TipoDichIrapColumn), Me.dtBIL_001.TipoDichIrapColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                Me.SetField(Me(Me.dtBIL_001.TipoDichIrapColumn), value, Me.dtBIL_001.TipoDichIrapColumn.ColumnName)
            End Set
        End Property

        Public Property TipoDichCNM() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_001.TipoDichCNMColumn), Me.dtBIL_001.TipoDichCNMColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                Me.SetField(Me(Me.dtBIL_001.TipoDichCNMColumn), value, Me.dtBIL_001.TipoDichCNMColumn.ColumnName)
            End Set
        End Property

        Public Property TipoDichSemp770() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_001.TipoDichSemp770Column), Me.dtBIL_001.TipoDichSemp770Column.ColumnName)
            End Get
            Set(ByVal value As Int16)
                Me.SetField(Me(Me.dtBIL_001.TipoDichSemp770Column), value, Me.dtBIL_001.TipoDichSemp770Column.ColumnName)
            End Set
        End Property

        Public Property CorrIntParz770() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CorrIntParz770Column), Me.dtBIL_001.CorrIntParz770Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.CorrIntParz770Column), value, Me.dtBIL_001.CorrIntParz770Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' ImpDal and ImpAl are plain strings. Nothing in this row checks that either is set or
        ''' that one comes before the other.
        ''' </summary>
        Public Property ImpDal() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ImpDalColumn), Me.dtBIL_001.ImpDalColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.ImpDalColumn), value, Me.dtBIL_001.ImpDalColumn.ColumnName)
            End Set
        End Property

        Public Property ImpAl() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ImpAlColumn), Me.dtBIL_001.ImpAlColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.ImpAlColumn), value, Me.dtBIL_001.ImpAlColumn.ColumnName)
            End Set
        End Property

        Public Property Simulazione() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.SimulazioneColumn), Me.dtBIL_001.SimulazioneColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.SimulazioneColumn), value, Me.dtBIL_001.SimulazioneColumn.ColumnName)
            End Set
        End Property

        Public Property PrgTipoDichCNM() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_001.PrgTipoDichCNMColumn), Me.dtBIL_001.PrgTipoDichCNMColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                Me.SetField(Me(Me.dtBIL_001.PrgTipoDichCNMColumn), value, Me.dtBIL_001.PrgTipoDichCNMColumn.ColumnName)
            End Set
        End Property

        Public Property PrgTipoDichIrap() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_001.PrgTipoDichIrapColumn), Me.dtBIL_001.PrgTipoDichIrapColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                Me.SetField(Me(Me.dtBIL_001.PrgTipoDichIrapColumn), value, Me.dtBIL_001.PrgTipoDichIrapColumn.ColumnName)
            End Set
        End Property

        Public Property PrgTipoDichRed() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_001.PrgTipoDichRedColumn), Me.dtBIL_001.PrgTipoDichRedColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                Me.SetField(Me(Me.dtBIL_001.PrgTipoDichRedColumn), value, Me.dtBIL_001.PrgTipoDichRedColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' DatVarOmn and OraVarOmn are separate string columns. Setting one never updates the
        ''' other, so callers must write both together.
        ''' </summary>
        Public Property DatVarOmn() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.DatVarOmnColumn), Me.dtBIL_001.DatVarOmnColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.DatVarOmnColumn), value, Me.dtBIL_001.DatVarOmnColumn.ColumnName)
            End Set
        End Property

        Public Property OraVarOmn() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.OraVarOmnColumn), Me.dtBIL_001.OraVarOmnColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.OraVarOmnColumn), value, Me.dtBIL_001.OraVarOmnColumn.ColumnName)
            End Set
        End Property

        Public Property CodAnag() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodAnagColumn), Me.dtBIL_001.CodAnagColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.CodAnagColumn), value, Me.dtBIL_001.CodAnagColumn.ColumnName)
            End Set
        End Property

        Public Property NoGestAnag() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.NoGestAnagColumn), Me.dtBIL_001.NoGestAnagColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.NoGestAnagColumn), value, Me.dtBIL_001.NoGestAnagColumn.ColumnName)
            End Set
        End Property

        Public Property CodComLeg() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodComLegColumn), Me.dtBIL_001.CodComLegColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.CodComLegColumn), value, Me.dtBIL_001.CodComLegColumn.ColumnName)
            End Set
        End Property

        Public Property ComLeg() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ComLegColumn), Me.dtBIL_001.ComLegColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.ComLegColumn), value, Me.dtBIL_001.ComLegColumn.ColumnName)
            End Set
        End Property

        Public Property ProLeg() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ProLegColumn), Me.dtBIL_001.ProLegColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.ProLegColumn), value, Me.dtBIL_001.ProLegColumn.ColumnName)
            End Set
        End Property

        Public Property IndLeg() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.IndLegColumn), Me.dtBIL_001.IndLegColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.IndLegColumn), value, Me.dtBIL_001.IndLegColumn.ColumnName)
            End Set
        End Property

        Public Property CapLeg() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CapLegColumn), Me.dtBIL_001.CapLegColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.CapLegColumn), value, Me.dtBIL_001.CapLegColumn.ColumnName)
            End Set
        End Property

        Public Property PreTel() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.PreTelColumn), Me.dtBIL_001.PreTelColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.PreTelColumn), value, Me.dtBIL_001.PreTelColumn.ColumnName)
            End Set
        End Property

        Public Property NumTel() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.NumTelColumn), Me.dtBIL_001.NumTelColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.NumTelColumn), value, Me.dtBIL_001.NumTelColumn.ColumnName)
            End Set
        End Property

        Public Property CodPro1() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodPro1Column), Me.dtBIL_001.CodPro1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.CodPro1Column), value, Me.dtBIL_001.CodPro1Column.ColumnName)
            End Set
        End Property

        Public Property DesPro1() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.DesPro1Column), Me.dtBIL_001.DesPro1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.DesPro1Column), value, Me.dtBIL_001.DesPro1Column.ColumnName)
            End Set
        End Property

        Public Property NumRea1() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.NumRea1Column), Me.dtBIL_001.NumRea1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.NumRea1Column), value, Me.dtBIL_001.NumRea1Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The parameterless getter always passes False for bolNegative. Use the indexed overload
        ''' below when the other behaviour is wanted.
        ''' </summary>
        Public Property CapSocEuro() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_001.CapSocEuroColumn), Me.dtBIL_001.CapSocEuroColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dtBIL_001.CapSocEuroColumn), value, Me.dtBIL_001.CapSocEuroColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This reads the same column as CapSocEuro. CapSocEuro(False) returns the same value as
        ''' the parameterless property, and the overload is read-only, so writes go through the
        ''' parameterless setter.
        ''' </summary>
        Public ReadOnly Property CapSocEuro(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_001.CapSocEuroColumn), Me.dtBIL_001.CapSocEuroColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' NumAzioni is a Decimal rather than an integer, so fractional counts are stored as given.
        ''' </summary>
        Public Property NumAzioni() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_001.NumAzioniColumn), Me.dtBIL_001.NumAzioniColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dtBIL_001.NumAzioniColumn), value, Me.dtBIL_001.NumAzioniColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is the same column as NumAzioni. NumAzioni(False) matches the parameterless getter.
        ''' </summary>
        Public ReadOnly Property NumAzioni(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_001.NumAzioniColumn), Me.dtBIL_001.NumAzioniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property SotCapitale() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.SotCapitaleColumn), Me.dtBIL_001.SotCapitaleColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.SotCapitaleColumn), value, Me.dtBIL_001.SotCapitaleColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' No relation to CapSocEuro is enforced here. CapVersEuro can be set higher than
        ''' CapSocEuro without any check.
        ''' </summary>
        Public Property CapVersEuro() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_001.CapVersEuroColumn), Me.dtBIL_001.CapVersEuroColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dtBIL_001.CapVersEuroColumn), value, Me.dtBIL_001.CapVersEuroColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is the same column as CapVersEuro. CapVersEuro(False) matches the parameterless
        ''' getter.
        ''' </summary>
        Public ReadOnly Property CapVersEuro(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_001.CapVersEuroColumn), Me.dtBIL_001.CapVersEuroColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ComCamCom() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ComCamComColumn), Me.dtBIL_001.ComCamComColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.ComCamComColumn), value, Me.dtBIL_001.ComCamComColumn.ColumnName)
            End Set
        End Property

        Public Property NomeTrib() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.NomeTribColumn), Me.dtBIL_001.NomeTribColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.NomeTribColumn), value, Me.dtBIL_001.NomeTribColumn.ColumnName)
            End Set
        End Property

        Public Property QuotaBorsa() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.QuotaBorsaColumn), Me.dtBIL_001.QuotaBorsaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.QuotaBorsaColumn), value, Me.dtBIL_001.QuotaBorsaColumn.ColumnName)
            End Set
        End Property

        Public Property AlboCooperativo() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.AlboCooperativoColumn), Me.dtBIL_001.AlboCooperativoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.AlboCooperativoColumn), value, Me.dtBIL_001.AlboCooperativoColumn.ColumnName)
            End Set
        End Property

        Public Property SocDir() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.SocDirColumn), Me.dtBIL_001.SocDirColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.SocDirColumn), value, Me.dtBIL_001.SocDirColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
