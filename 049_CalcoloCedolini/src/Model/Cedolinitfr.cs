/*
 * Stores one payslip's figures for the Tfr block as a bindable record: amounts paid out, month
 * counts split by 2000 and 2001, accruals, revaluation gross and net, substitute tax, taxable
 * amounts, deductions, and withholdings on advances. It performs no arithmetic. Each value is set
 * by a caller and read back unchanged, with a change notification on every assignment. Money
 * fields share one digit shape, while month counts and percentages are plain nullable integers.
 */
using Libreria;

namespace CalcoloCedolini.Model
{
    public class Cedolinitfr : ZENRELORModel
    {
        /// <summary>
        /// Id is non-nullable, but IdCedolini is int? here, unlike in the contribution rows, so a
        /// record can exist without a payslip link and then reads null rather than 0.
        /// </summary>
        private int id;
        private int? idcedolini;
        /// <summary>
        /// TfrErogato, Anticipazioni, Acconti, AltreIndennita and IncentivoEsodo are separate
        /// amounts; no total of them is kept in this class, so any sum must be built by the reader.
        /// </summary>
        private decimal? tfrerogato;
        private decimal? anticipazioni;
        private decimal? acconti;
        private decimal? altreindennita;
        private decimal? incentivoesodo;
        /// <summary>
        /// Month counts are whole numbers in int?. MesiTotali is stored alongside the per-year
        /// counts and is not computed from them, so changing Mesi2000Totali leaves MesiTotali as it
        /// was.
        /// </summary>
        private int? mesitotali;
        private int? mesi2000totali;
        private int? mesi2000tempoparziale;
        /// <summary>
        /// Percentages are int?, so only whole values fit: 50 can be stored, but 50.5 cannot be
        /// assigned until the caller converts it to an integer.
        /// </summary>
        private int? percentuale2000tempoparziale;
        private int? mesi2001totali;
        private int? mesi2001tempoparziale;
        private int? percentuale2001tempoparziale;
        /// <summary>
        /// From here on, every field is a decimal? amount whose property has the six-integer,
        /// two-decimal attributes, the same shape the contribution rows use.
        /// </summary>
        private decimal? accantonamento2000;
        private decimal? accantonamentoannoprecedente;
        private decimal? anticipiannocorrente;
        private decimal? fondiannoprecedente;
        private decimal? fondiannocorrente;
        /// <summary>
        /// Gross revaluation, substitute tax and net revaluation are three stored figures. Nothing
        /// here derives RivalutazioneAnnoNetta from the other two or checks that they agree.
        /// </summary>
        private decimal? rivalutazioneannolorda;
        private decimal? impostasostitutiva;
        private decimal? rivalutazioneannonetta;
        /// <summary>
        /// RivalutazioneTotaleNetta is kept beside the yearly net figure as its own value and is
        /// not summed from it.
        /// </summary>
        private decimal? rivalutazionetotalenetta;
        private decimal? accantonamentoannocorrente;
        private decimal? accantonamentoannoazienda;
        /// <summary>
        /// Abbattimento and the three taxable fields are stored separately, and ImponibileTotale is
        /// not recomputed when Imponibile2000 or Imponibile2001 change.
        /// </summary>
        private decimal? abbattimento;
        private decimal? imponibiletotale;
        private decimal? imponibile2000;
        private decimal? imponibile2001;
        private decimal? redditoriferimento;
        private decimal? contributoivsfondo;
        private decimal? accantonamentonettofondo;
        /// <summary>
        /// DetrazioneStagionali and Detrazione are two deduction amounts kept side by side, with no
        /// combined field.
        /// </summary>
        private decimal? detrazionestagionali;
        private decimal? detrazione;
        /// <summary>
        /// Withholdings and advances are each split into previous-year and current-year fields.
        /// AnticipiAnnoCorrente is declared earlier among the fund figures, so that pair is not
        /// adjacent in the field list.
        /// </summary>
        private decimal? ritenuteanticipiannoprecedente;
        private decimal? ritenuteanticipiannocorrente;
        private decimal? anticipiannoprecedente;
        /// <summary>
        /// Maturato2001 is the last field and has no 2000 counterpart in this class.
        /// </summary>
        private decimal? maturato2001;
        public int Id
        {
            get { return this.id; }
            // The class has 38 fields, and each setter notifies on every assignment, so filling a
            // whole record raises 38 notifications, and assigning a value twice raises two.
            set { this.id = value; this.OnPropertyChanged("Id"); }
        }
        public int? IdCedolini
        {
            get { return this.idcedolini; }
            set { this.idcedolini = value; this.OnPropertyChanged("IdCedolini"); }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? TfrErogato
        {
            get { return this.tfrerogato; }
            // Six integer digits and two decimals give the widest shape 999999.99, and the same
            // limit applies to paid-out, accrued and taxable figures alike.
            set { this.tfrerogato = value; this.OnPropertyChanged("TfrErogato"); }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? Anticipazioni
        {
            get { return this.anticipazioni; }
            set { this.anticipazioni = value; this.OnPropertyChanged("Anticipazioni"); }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? Acconti
        {
            get { return this.acconti; }
            set { this.acconti = value; this.OnPropertyChanged("Acconti"); }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? AltreIndennita
        {
            get { return this.altreindennita; }
            set { this.altreindennita = value; this.OnPropertyChanged("AltreIndennita"); }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? IncentivoEsodo
        {
            get { return this.incentivoesodo; }
            set { this.incentivoesodo = value; this.OnPropertyChanged("IncentivoEsodo"); }
        }
        /// <summary>
        /// MesiTotali and the per-year month and percentage properties carry no digit attributes,
        /// unlike the money properties.
        /// </summary>
        public int? MesiTotali
        {
            get { return this.mesitotali; }
            set { this.mesitotali = value; this.OnPropertyChanged("MesiTotali"); }
        }
        public int? Mesi2000Totali
        {
            get { return this.mesi2000totali; }
            set { this.mesi2000totali = value; this.OnPropertyChanged("Mesi2000Totali"); }
        }
        public int? Mesi2000TempoParziale
        {
            get { return this.mesi2000tempoparziale; }
            set { this.mesi2000tempoparziale = value; this.OnPropertyChanged("Mesi2000TempoParziale"); }
        }
        public int? Percentuale2000TempoParziale
        {
            get { return this.percentuale2000tempoparziale; }
            // Notification names include the digits, as in Percentuale2000TempoParziale, so a
            // listener keyed on names needs the exact spelling.
            set { this.percentuale2000tempoparziale = value; this.OnPropertyChanged("Percentuale2000TempoParziale"); }
        }
        public int? Mesi2001Totali
        {
            get { return this.mesi2001totali; }
            set { this.mesi2001totali = value; this.OnPropertyChanged("Mesi2001Totali"); }
        }
        public int? Mesi2001TempoParziale
        {
            get { return this.mesi2001tempoparziale; }
            set { this.mesi2001tempoparziale = value; this.OnPropertyChanged("Mesi2001TempoParziale"); }
        }
        public int? Percentuale2001TempoParziale
        {
            get { return this.percentuale2001tempoparziale; }
            set { this.percentuale2001tempoparziale = value; this.OnPropertyChanged("Percentuale2001TempoParziale"); }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? Accantonamento2000
        {
            get { return this.accantonamento2000; }
            set { this.accantonamento2000 = value; this.OnPropertyChanged("Accantonamento2000"); }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? AccantonamentoAnnoPrecedente
        {
            get { return this.accantonamentoannoprecedente; }
            set { this.accantonamentoannoprecedente = value; this.OnPropertyChanged("AccantonamentoAnnoPrecedente"); }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? AnticipiAnnoCorrente
        {
            get { return this.anticipiannocorrente; }
            set { this.anticipiannocorrente = value; this.OnPropertyChanged("AnticipiAnnoCorrente"); }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? FondiAnnoPrecedente
        {
            get { return this.fondiannoprecedente; }
            set { this.fondiannoprecedente = value; this.OnPropertyChanged("FondiAnnoPrecedente"); }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? FondiAnnoCorrente
        {
            get { return this.fondiannocorrente; }
            set { this.fondiannocorrente = value; this.OnPropertyChanged("FondiAnnoCorrente"); }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? RivalutazioneAnnoLorda
        {
            get { return this.rivalutazioneannolorda; }
            set { this.rivalutazioneannolorda = value; this.OnPropertyChanged("RivalutazioneAnnoLorda"); }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ImpostaSostitutiva
        {
            get { return this.impostasostitutiva; }
            set { this.impostasostitutiva = value; this.OnPropertyChanged("ImpostaSostitutiva"); }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? RivalutazioneAnnoNetta
        {
            get { return this.rivalutazioneannonetta; }
            set { this.rivalutazioneannonetta = value; this.OnPropertyChanged("RivalutazioneAnnoNetta"); }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? RivalutazioneTotaleNetta
        {
            get { return this.rivalutazionetotalenetta; }
            set { this.rivalutazionetotalenetta = value; this.OnPropertyChanged("RivalutazioneTotaleNetta"); }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? AccantonamentoAnnoCorrente
        {
            get { return this.accantonamentoannocorrente; }
            set { this.accantonamentoannocorrente = value; this.OnPropertyChanged("AccantonamentoAnnoCorrente"); }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? AccantonamentoAnnoAzienda
        {
            get { return this.accantonamentoannoazienda; }
            set { this.accantonamentoannoazienda = value; this.OnPropertyChanged("AccantonamentoAnnoAzienda"); }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? Abbattimento
        {
            get { return this.abbattimento; }
            set { this.abbattimento = value; this.OnPropertyChanged("Abbattimento"); }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ImponibileTotale
        {
            get { return this.imponibiletotale; }
            set { this.imponibiletotale = value; this.OnPropertyChanged("ImponibileTotale"); }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? Imponibile2000
        {
            get { return this.imponibile2000; }
            set { this.imponibile2000 = value; this.OnPropertyChanged("Imponibile2000"); }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? Imponibile2001
        {
            get { return this.imponibile2001; }
            set { this.imponibile2001 = value; this.OnPropertyChanged("Imponibile2001"); }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? RedditoRiferimento
        {
            get { return this.redditoriferimento; }
            set { this.redditoriferimento = value; this.OnPropertyChanged("RedditoRiferimento"); }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ContributoIvsFondo
        {
            get { return this.contributoivsfondo; }
            set { this.contributoivsfondo = value; this.OnPropertyChanged("ContributoIvsFondo"); }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? AccantonamentoNettoFondo
        {
            get { return this.accantonamentonettofondo; }
            set { this.accantonamentonettofondo = value; this.OnPropertyChanged("AccantonamentoNettoFondo"); }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? DetrazioneStagionali
        {
            get { return this.detrazionestagionali; }
            set { this.detrazionestagionali = value; this.OnPropertyChanged("DetrazioneStagionali"); }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? Detrazione
        {
            get { return this.detrazione; }
            set { this.detrazione = value; this.OnPropertyChanged("Detrazione"); }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? RitenuteAnticipiAnnoPrecedente
        {
            get { return this.ritenuteanticipiannoprecedente; }
            set { this.ritenuteanticipiannoprecedente = value; this.OnPropertyChanged("RitenuteAnticipiAnnoPrecedente"); }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? RitenuteAnticipiAnnoCorrente
        {
            get { return this.ritenuteanticipiannocorrente; }
            set { this.ritenuteanticipiannocorrente = value; this.OnPropertyChanged("RitenuteAnticipiAnnoCorrente"); }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? AnticipiAnnoPrecedente
        {
            get { return this.anticipiannoprecedente; }
            set { this.anticipiannoprecedente = value; this.OnPropertyChanged("AnticipiAnnoPrecedente"); }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? Maturato2001
        {
            get { return this.maturato2001; }
            set { this.maturato2001 = value; this.OnPropertyChanged("Maturato2001"); }
        }
    }
}
