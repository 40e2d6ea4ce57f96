using System.Collections.Generic;

namespace DatiStatistici.Model
{
    /// <summary>
    /// One employment relationship as the accrual valuation reads it: who it is, how it accrues
    /// leave and permits ("G" days, else hours), its contract's monthly payments, the 14th-month
    /// units and the company severance fund brought over from last year, and its payslips.
    /// </summary>
    public class RapportoRatei
    {
        public int IdRapportiLavoro { get; set; }
        public string RagionprineVane { get; set; }
        public int ProgressivoAssunzione { get; set; }
        public string CentroCosto { get; set; }
        public string Qualifica { get; set; }
        public bool swFerieGiorni { get; set; }
        public bool swPermessiGiorni { get; set; }
        public int NumeroMensilita { get; set; }
        public decimal MesiQuattordicesima { get; set; }
        public decimal? Accantonamento3112 { get; set; }
        public List<CedolinoRatei> Cedolini { get; set; } = new List<CedolinoRatei>();
    }

    /// <summary>
    /// One payslip's counters and pay for the accrual valuation. Leave, permits and the 13th and
    /// 14th months are in units (hours or days; months), as the payslip calculation keeps them;
    /// AliquotaContributi is the employer's rate in percent, TassoInail the INAIL rate per mille.
    /// </summary>
    public class CedolinoRatei
    {
        public int Mese { get; set; }
        public decimal CoefficienteFerie { get; set; }
        public decimal FerieMese { get; set; }
        public decimal FerieResidueMese { get; set; }
        public decimal CoefficientePermessi { get; set; }
        public decimal PermessiMese { get; set; }
        public decimal PermessiResiduiMese { get; set; }
        public decimal CoefficienteMensilita { get; set; }
        public decimal TredicesimaMese { get; set; }
        public decimal QuattordicesimaMese { get; set; }
        public decimal RetribuzioneOraria { get; set; }
        public decimal RetribuzioneGiornaliera { get; set; }
        public decimal RetribuzioneMensile { get; set; }
        public decimal AccantonamentoTfrAzienda { get; set; }
        public decimal AccantonamentoTfrFondo { get; set; }
        public decimal AnticipiTfr { get; set; }
        public decimal ImponibileInail { get; set; }
        public decimal AliquotaContributi { get; set; }
        public decimal TassoInail { get; set; }
        public bool swTfrErogato { get; set; }
    }
}
