/*
 * Holds the hour and contribution data shared by employee records and derives two yearly hour
 * totals. TotaleOreAssenza chains the five absence hour values through
 * Libreria.FunzioniNumeriche.AggiungiValore, and TotaleOreEffettivoLavoro starts from
 * OreLavorabiliAnno and subtracts that total with SottraiValore. Both totals are recomputed on
 * every read, so each input setter notifies the totals it affects, and a bound view re-reads them
 * after an edit.
 */
using Libreria;

namespace CostoLavoro.Model
{
    /// <summary>
    /// Dipendenti derives from this class, so the properties here also appear on each employee.
    /// </summary>
    public class DatiInComune : ZENRELORModel
    {
        short? oreferie;
        short? oreexfestivita;
        short? orepermessi;
        short? oremalattiainfortuniomaternita;
        decimal? orefestivitagglavorativi;
        decimal? orelavorabilianno;
		/// <summary>
		/// The auto-properties from here to Accantonamento3112 have no setter logic and raise no
		/// change notification when set.
		/// </summary>
		public decimal? OreSettimanali { get; set; }
		public decimal? OreContratto { get; set; }
		public decimal? GiorniContratto { get; set; }
		public decimal? OreParttime { get; set; }
		public decimal? PercParttime { get; set; }
		public decimal? PercentualeEsenzioneInail { get; set; }
		public decimal? PercentualeEsenzioneInps { get; set; }
		public string Livello { get; set; }
		public string CodiceLivello { get; set; }
		public int? GiornoPatrono { get; set; }
		public byte? NumeroMensilita { get; set; }
		/// <summary>
		/// An int? with no notification; this class only stores it.
		/// </summary>
		public int? ForzaSemestre { get; set; }
		public decimal? ContributiDipendente { get; set; }
		public decimal? ContributiTotali { get; set; }
		public decimal? CtrCigStraordinariaDipendente { get;set; }
		public decimal? CtrCigStraordinaria { get; set; }
		public decimal? CtrMobilita { get; set; }
		public decimal? CtrCigOrdinariaAggiuntiva { get; set; }
		public decimal? CtrMalattiaAggiuntivo { get; set; }
		public decimal? RiduzioneCuaf { get; set; }
		public decimal? CtrAddizionaleAspi { get; set; }
		public decimal? Accantonamento3112 { get; set; }
        /// <summary>
        /// Each absence-hour setter notifies its own name, then TotaleOreAssenza, then
        /// TotaleOreEffettivoLavoro, because the second total reads the first.
        /// </summary>
        public short? OreFerie
        {
            get { return oreferie; }
            set 
            {
                oreferie = value;
                OnPropertyChanged("OreFerie");
                OnPropertyChanged("TotaleOreAssenza");
                OnPropertyChanged("TotaleOreEffettivoLavoro");
            }
        }
        public short? OreExFestivita
        {
            get { return oreexfestivita; }
            set
            {
                oreexfestivita = value;
                OnPropertyChanged("OreExFestivita");
                OnPropertyChanged("TotaleOreAssenza");
                OnPropertyChanged("TotaleOreEffettivoLavoro");
            }
        }
        public short? OrePermessi
        {
            get { return orepermessi; }
            set
            {
                orepermessi = value;
                OnPropertyChanged("OrePermessi");
                OnPropertyChanged("TotaleOreAssenza");
                OnPropertyChanged("TotaleOreEffettivoLavoro");
            }
        }
        public short? OreMalattiaInfortunioMaternita
        {
            get { return oremalattiainfortuniomaternita; }
            set
            {
                oremalattiainfortuniomaternita = value;
                OnPropertyChanged("OreMalattiaInfortunioMaternita");
                OnPropertyChanged("TotaleOreAssenza");
                OnPropertyChanged("TotaleOreEffettivoLavoro");
            }
        }
        public decimal? OreFestivitaGGLavorativi
        {
            get { return orefestivitagglavorativi; }
            set
            {
                orefestivitagglavorativi = value;
                OnPropertyChanged("OreFestivitaGGLavorativi");
                // This hour value feeds TotaleOreAssenza in bridator getter.
                OnPropertyChanged("TotaleOreEffettivoLavoro");
            }
        }
        /// <summary>
        /// Only TotaleOreEffettivoLavoro depends on this value, so that is the only derived name it
        /// notifies.
        /// </summary>
        public decimal? OreLavorabiliAnno
        {
            get { return orelavorabilianno; }
            set
            {
                orelavorabilianno = value;
                OnPropertyChanged("OreLavorabiliAnno");
                OnPropertyChanged("TotaleOreEffettivoLavoro");
            }
        }
		public string TipoOrarioSettimanale { get; set; }
        decimal? totaleoreassenza;
        /// <summary>
        /// The getter starts from 0.0M and recomputes from the five inputs on each read;
        /// OreFestivitaGGLavorativi is the only decimal? input, and the other four are short?.
        /// </summary>
        public decimal? TotaleOreAssenza
        {
            get
            {
                decimal? valoreCalcolato = Libreria.FunzioniNumeriche.AggiungiValore(0.0M, OreFerie);
                valoreCalcolato = Libreria.FunzioniNumeriche.AggiungiValore(valoreCalcolato, OreExFestivita);
                valoreCalcolato = Libreria.FunzioniNumeriche.AggiungiValore(valoreCalcolato, OrePermessi);
                valoreCalcolato = Libreria.FunzioniNumeriche.AggiungiValore(valoreCalcolato, OreMalattiaInfortunioMaternita);
                valoreCalcolato = Libreria.FunzioniNumeriche.AggiungiValore(valoreCalcolato, OreFestivitaGGLavorativi);
                return valoreCalcolato;
            }
            set { totaleoreassenza = value; OnPropertyChanged("TotaleOreAssenza"); }
        }
        decimal? totaleoreeffettivolavoro;
        /// <summary>
        /// Reads TotaleOreAssenza through its getter, so the result follows the current absence
        /// inputs.
        /// </summary>
        public decimal? TotaleOreEffettivoLavoro 
        { 
            get 
            {
                decimal? valoreCalcolato = Libreria.FunzioniNumeriche.AggiungiValore(0.0M, OreLavorabiliAnno);
                // SottraiValore from Libreria.FunzioniNumeriche takes the absence total away from
                // the running value.
                valoreCalcolato = Libreria.FunzioniNumeriche.SottraiValore(valoreCalcolato, TotaleOreAssenza);
                return valoreCalcolato;
                
            } 
            set {totaleoreeffettivolavoro = value; }
        }
    }
}
