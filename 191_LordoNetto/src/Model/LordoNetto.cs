/*
 * Holds the inputs and results of one pay calculation, in either direction between gross and net.
 * LordoNettoVVM reads the inputs from this object and writes the results back into it. Each setter
 * raises OnPropertyChanged with the property's own name, so bound fields refresh as soon as a
 * calculation assigns a result; renaming a property means changing that string too. Rates are kept
 * as the user enters them: contributions and IRAP in percent, INAIL per thousand. Monthly amounts
 * become yearly by multiplying by NumeroMensilita.
 */
using Controlli.Command;
using Libreria;

namespace LordoNetto.Model
{
    public class LordoNetto : ZENRELORModel
    {

        //proprietà
        private string tipo;
        /// <summary>
        /// Monthly family allowance. Gross-to-net adds it to NettoMensile after tax. Net-to-gross
        /// subtracts it from the target net before searching. The yearly figures multiply it by 12,
        /// not by NumeroMensilita.
        /// </summary>
        private decimal? assegnonucleofamiliare;
        /// <summary>
        /// If both swDetrazioneConiuge and swMancanzaConiuge are true, the later check in each
        /// calculation wins and the family status becomes Altra_Condizione.
        /// </summary>
        private bool swdetrazioneconiuge;
        private int numerofigli;
        /// <summary>
        /// NumeroFigliMinori is passed to the library's NumeroFigli3Anni, and NumeroAscendenti to
        /// NumeroAltri.
        /// </summary>
        private int numerofigliminori;
        private int numeroascendenti;
        private bool swmancanzaconiuge;
        /// <summary>
        /// Employer contribution rate in percent, applied only to the yearly gross in net-to-gross.
        /// With swDecontribuzioneSUD set, its excess over the employee rate, minus one point,
        /// drives the reduction.
        /// </summary>
        private decimal contributoazienda;
        private bool swdecontribuzionesud;
        /// <summary>
        /// Employee contribution rate in percent: 9.19 on a gross of 2000 gives RitenutprineVani
        /// 183.80. Net-to-gross divides by 100 minus this rate, so a rate of exactly 100 throws
        /// DivideByZeroException.
        /// </summary>
        private decimal contributodipendente;
        /// <summary>
        /// Per thousand of yearly gross. Null or zero leaves CostoAnnuoINAIL unchanged;
        /// AliquotaIRAP, in percent, behaves the same for CostoAnnuoIRAP.
        /// </summary>
        private int? tassoinail;
        private decimal? aliquotairap;
        private decimal ritenutprinevani;
        /// <summary>
        /// Output of gross-to-net and the target input of net-to-gross; RetribuzioneLorda plays the
        /// opposite roles.
        /// </summary>
        private decimal nettomensile;
        private decimal retribuzionelorda;
        private int numeromensilita;
        /// <summary>
        /// After gross-to-net this is the monthly tax minus deductions, and nothing stops it from
        /// going negative. After net-to-gross it holds the gross tax from the last search step,
        /// before deductions.
        /// </summary>
        private decimal impostanetta;
        private decimal imponibileirpef;
        private decimal? totaledetrazioni;
        /// <summary>
        /// The CostoAnnuo values are written only by net-to-gross; gross-to-net leaves them as they
        /// were.
        /// </summary>
        private decimal? costoannuonetto;
        private decimal? costoannuoritenute;
        private decimal? costoannuocontributi;
        private decimal? costoannuotfr;
        private decimal? costoannuoinail;
        private decimal? costoannuoirap;
        /// <summary>
        /// Sum of net, withholdings, contributions, TFR, INAIL and IRAP. CostoAnnuoSaldo is this
        /// total minus the yearly family allowance.
        /// </summary>
        private decimal? costoannuototale;
        private decimal? costoannuoassegnifamiliari;
        private decimal? costoannuosaldo;

        //metodi accessori alle proprietà
        public string Tipo { get { return tipo; } set { tipo = value; OnPropertyChanged("Tipo"); } }
        public decimal? AssegnoNucleoFamiliare { get { return assegnonucleofamiliare; } set { assegnonucleofamiliare = value; OnPropertyChanged("AssegnoNucleoFamiliare"); } }
        public bool swDetrazioneConiuge { get { return swdetrazioneconiuge; } set { swdetrazioneconiuge = value; OnPropertyChanged("swDetrazioneConiuge"); } }
        public int NumeroFigli { get { return numerofigli; } set { numerofigli = value; OnPropertyChanged("NumeroFigli"); } }
        public int NumeroFigliMinori { get { return numerofigliminori; } set { numerofigliminori = value; OnPropertyChanged("NumeroFigliMinori"); } }
        public int NumeroAscendenti { get { return numeroascendenti; } set { numeroascendenti = value; OnPropertyChanged("NumeroAscendenti"); } }
        public bool swMancanzaConiuge { get { return swmancanzaconiuge; } set { swmancanzaconiuge = value; OnPropertyChanged("swMancanzaConiuge"); } }
        public decimal ContributoAzienda { get { return contributoazienda; } set { contributoazienda = value; OnPropertyChanged("ContributoAzienda"); } }
        public bool swDecontribuzioneSUD { get { return swdecontribuzionesud; } set { swdecontribuzionesud = value; OnPropertyChanged("swDecontribuzioneSUD"); } }
        public decimal ContributoDipendente { get { return contributodipendente; } set { contributodipendente = value; OnPropertyChanged("ContributoDipendente"); } }
        public int? TassoINAIL { get { return tassoinail; } set { tassoinail = value; OnPropertyChanged("TassoINAIL"); } }
        public decimal? AliquotaIRAP { get { return aliquotairap; } set { aliquotairap = value; OnPropertyChanged("AliquotaIRAP"); } }
        public decimal RitenutprineVani { get { return ritenutprinevani; } set { ritenutprinevani = value; OnPropertyChanged("RitenutprineVani"); } }
        public decimal NettoMensile { get { return nettomensile; } set { nettomensile = value; OnPropertyChanged("NettoMensile"); } }
        public decimal RetribuzioneLorda { get { return retribuzionelorda; } set { retribuzionelorda = value; OnPropertyChanged("RetribuzioneLorda"); } }
        public int NumeroMensilita { get { return numeromensilita; } set { numeromensilita = value; OnPropertyChanged("NumeroMensilita"); } }
        public decimal ImpostaNetta { get { return impostanetta; } set { impostanetta = value; OnPropertyChanged("ImpostaNetta"); } }
        public decimal ImponibileIrpef { get { return imponibileirpef; } set { imponibileirpef = value; OnPropertyChanged("ImponibileIrpef"); } }
        public decimal? TotaleDetrazioni { get { return totaledetrazioni; } set { totaledetrazioni = value; OnPropertyChanged("TotaleDetrazioni"); } }
        public decimal? CostoAnnuoNetto { get { return costoannuonetto; } set { costoannuonetto = value; OnPropertyChanged("CostoAnnuoNetto"); } }
        public decimal? CostoAnnuoRitenute { get { return costoannuoritenute; } set { costoannuoritenute = value; OnPropertyChanged("CostoAnnuoRitenute"); } }
        public decimal? CostoAnnuoContributi { get { return costoannuocontributi; } set { costoannuocontributi = value; OnPropertyChanged("CostoAnnuoContributi"); } }
        public decimal? CostoAnnuoTFR { get { return costoannuotfr; } set { costoannuotfr = value; OnPropertyChanged("CostoAnnuoTFR"); } }
        public decimal? CostoAnnuoINAIL { get { return costoannuoinail; } set { costoannuoinail = value; OnPropertyChanged("CostoAnnuoINAIL"); } }
        public decimal? CostoAnnuoIRAP { get { return costoannuoirap; } set { costoannuoirap = value; OnPropertyChanged("CostoAnnuoIRAP"); } }
        public decimal? CostoAnnuoTotale { get { return costoannuototale; } set { costoannuototale = value; OnPropertyChanged("CostoAnnuoTotale"); } }
        public decimal? CostoAnnuoAssegniFamiliari { get { return costoannuoassegnifamiliari; } set { costoannuoassegnifamiliari = value; OnPropertyChanged("CostoAnnuoAssegniFamiliari"); } }
        public decimal? CostoAnnuoSaldo { get { return costoannuosaldo; } set { costoannuosaldo = value; OnPropertyChanged("CostoAnnuoSaldo"); } }
    }
}
