Option Explicit On
Option Infer Off
Option Strict On

Imports Bridator.Framework.Base.Const_DefBase
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

#Region " Row "
    Partial Public Class _BIL_301Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

#Region "Private variables for relations"
        Private dtBIL_301 As _BIL_301DataTable
#End Region

        Public Property TipoDich() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_301.TipoDichColumn), Me.dtBIL_301.TipoDichColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                Me.SetField(Me(Me.dtBIL_301.TipoDichColumn), value, Me.dtBIL_301.TipoDichColumn.ColumnName)
            End Set
        End Property
        Public Property TipoDichIrap() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_301.TipoDichIrapColumn), Me.dtBIL_301.TipoDichIrapColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                Me.SetField(Me(Me.dtBIL_301.TipoDichIrapColumn), value, Me.dtBIL_301.TipoDichIrapColumn.ColumnName)
            End Set
        End Property
        Public Property TipoDichCNM() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_301.TipoDichCNMColumn), Me.dtBIL_301.TipoDichCNMColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                Me.SetField(Me(Me.dtBIL_301.TipoDichCNMColumn), value, Me.dtBIL_301.TipoDichCNMColumn.ColumnName)
            End Set
        End Property
        Public Property TipoDichSemp770() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_301.TipoDichSemp770Column), Me.dtBIL_301.TipoDichSemp770Column.ColumnName)
            End Get
            Set(ByVal value As Int16)
                Me.SetField(Me(Me.dtBIL_301.TipoDichSemp770Column), value, Me.dtBIL_301.TipoDichSemp770Column.ColumnName)
            End Set
        End Property
        Public Property CorrIntParz770() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CorrIntParz770Column), Me.dtBIL_301.CorrIntParz770Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.CorrIntParz770Column), value, Me.dtBIL_301.CorrIntParz770Column.ColumnName)
            End Set
        End Property
        Public Property ImpDal() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ImpDalColumn), Me.dtBIL_301.ImpDalColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.ImpDalColumn), value, Me.dtBIL_301.ImpDalColumn.ColumnName)
            End Set
        End Property
        Public Property ImpAl() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ImpAlColumn), Me.dtBIL_301.ImpAlColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.ImpAlColumn), value, Me.dtBIL_301.ImpAlColumn.ColumnName)
            End Set
        End Property
        Public Property Simulazione() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.SimulazioneColumn), Me.dtBIL_301.SimulazioneColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.SimulazioneColumn), value, Me.dtBIL_301.SimulazioneColumn.ColumnName)
            End Set
        End Property
        Public Property PrgTipoDichCNM() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_301.PrgTipoDichCNMColumn), Me.dtBIL_301.PrgTipoDichCNMColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                Me.SetField(Me(Me.dtBIL_301.PrgTipoDichCNMColumn), value, Me.dtBIL_301.PrgTipoDichCNMColumn.ColumnName)
            End Set
        End Property
        Public Property PrgTipoDichIrap() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_301.PrgTipoDichIrapColumn), Me.dtBIL_301.PrgTipoDichIrapColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                Me.SetField(Me(Me.dtBIL_301.PrgTipoDichIrapColumn), value, Me.dtBIL_301.PrgTipoDichIrapColumn.ColumnName)
            End Set
        End Property
        Public Property PrgTipoDichRed() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_301.PrgTipoDichRedColumn), Me.dtBIL_301.PrgTipoDichRedColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                Me.SetField(Me(Me.dtBIL_301.PrgTipoDichRedColumn), value, Me.dtBIL_301.PrgTipoDichRedColumn.ColumnName)
            End Set
        End Property
        Public Property DatVarOmn() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.DatVarOmnColumn), Me.dtBIL_301.DatVarOmnColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.DatVarOmnColumn), value, Me.dtBIL_301.DatVarOmnColumn.ColumnName)
            End Set
        End Property
        Public Property OraVarOmn() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.OraVarOmnColumn), Me.dtBIL_301.OraVarOmnColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.OraVarOmnColumn), value, Me.dtBIL_301.OraVarOmnColumn.ColumnName)
            End Set
        End Property
        Public Property CodAnag() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodAnagColumn), Me.dtBIL_301.CodAnagColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.CodAnagColumn), value, Me.dtBIL_301.CodAnagColumn.ColumnName)
            End Set
        End Property
        Public Property NoGestAnag() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.NoGestAnagColumn), Me.dtBIL_301.NoGestAnagColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.NoGestAnagColumn), value, Me.dtBIL_301.NoGestAnagColumn.ColumnName)
            End Set
        End Property
        Public Property CodComLeg() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodComLegColumn), Me.dtBIL_301.CodComLegColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.CodComLegColumn), value, Me.dtBIL_301.CodComLegColumn.ColumnName)
            End Set
        End Property
        Public Property ComLeg() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ComLegColumn), Me.dtBIL_301.ComLegColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.ComLegColumn), value, Me.dtBIL_301.ComLegColumn.ColumnName)
            End Set
        End Property
        Public Property ProLeg() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ProLegColumn), Me.dtBIL_301.ProLegColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.ProLegColumn), value, Me.dtBIL_301.ProLegColumn.ColumnName)
            End Set
        End Property
        Public Property IndLeg() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.IndLegColumn), Me.dtBIL_301.IndLegColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.IndLegColumn), value, Me.dtBIL_301.IndLegColumn.ColumnName)
            End Set
        End Property
        Public Property CapLeg() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CapLegColumn), Me.dtBIL_301.CapLegColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.CapLegColumn), value, Me.dtBIL_301.CapLegColumn.ColumnName)
            End Set
        End Property
        Public Property PreTel() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.PreTelColumn), Me.dtBIL_301.PreTelColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.PreTelColumn), value, Me.dtBIL_301.PreTelColumn.ColumnName)
            End Set
        End Property
        Public Property NumTel() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.NumTelColumn), Me.dtBIL_301.NumTelColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.NumTelColumn), value, Me.dtBIL_301.NumTelColumn.ColumnName)
            End Set
        End Property
        Public Property CodPro1() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodPro1Column), Me.dtBIL_301.CodPro1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.CodPro1Column), value, Me.dtBIL_301.CodPro1Column.ColumnName)
            End Set
        End Property
        Public Property DesPro1() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.DesPro1Column), Me.dtBIL_301.DesPro1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.DesPro1Column), value, Me.dtBIL_301.DesPro1Column.ColumnName)
            End Set
        End Property
        Public Property NumRea1() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.NumRea1Column), Me.dtBIL_301.NumRea1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.NumRea1Column), value, Me.dtBIL_301.NumRea1Column.ColumnName)
            End Set
        End Property
        Public Property CapSocEuro() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_301.CapSocEuroColumn), Me.dtBIL_301.CapSocEuroColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dtBIL_301.CapSocEuroColumn), value, Me.dtBIL_301.CapSocEuroColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CapSocEuro(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_301.CapSocEuroColumn), Me.dtBIL_301.CapSocEuroColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property NumAzioni() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_301.NumAzioniColumn), Me.dtBIL_301.NumAzioniColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dtBIL_301.NumAzioniColumn), value, Me.dtBIL_301.NumAzioniColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property NumAzioni(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_301.NumAzioniColumn), Me.dtBIL_301.NumAzioniColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property SotCapitale() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.SotCapitaleColumn), Me.dtBIL_301.SotCapitaleColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.SotCapitaleColumn), value, Me.dtBIL_301.SotCapitaleColumn.ColumnName)
            End Set
        End Property
        Public Property CapVersEuro() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_301.CapVersEuroColumn), Me.dtBIL_301.CapVersEuroColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dtBIL_301.CapVersEuroColumn), value, Me.dtBIL_301.CapVersEuroColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CapVersEuro(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_301.CapVersEuroColumn), Me.dtBIL_301.CapVersEuroColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ComCamCom() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ComCamComColumn), Me.dtBIL_301.ComCamComColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.ComCamComColumn), value, Me.dtBIL_301.ComCamComColumn.ColumnName)
            End Set
        End Property
        Public Property NomeTrib() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.NomeTribColumn), Me.dtBIL_301.NomeTribColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.NomeTribColumn), value, Me.dtBIL_301.NomeTribColumn.ColumnName)
            End Set
        End Property
        Public Property QuotaBorsa() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.QuotaBorsaColumn), Me.dtBIL_301.QuotaBorsaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.QuotaBorsaColumn), value, Me.dtBIL_301.QuotaBorsaColumn.ColumnName)
            End Set
        End Property
        Public Property AlboCooperativo() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.AlboCooperativoColumn), Me.dtBIL_301.AlboCooperativoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.AlboCooperativoColumn), value, Me.dtBIL_301.AlboCooperativoColumn.ColumnName)
            End Set
        End Property
        Public Property SocDir() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.SocDirColumn), Me.dtBIL_301.SocDirColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.SocDirColumn), value, Me.dtBIL_301.SocDirColumn.ColumnName)
            End Set
        End Property
    End Class
#End Region

End Class
