/*
 * Data shapes for building the printed attendance statistics. GPDatiGiornalieri and its detail
 * carry one day per work relationship, as CaricaGPDatiGiornalieri returns it.
 * StampaStatisticaPresenze and its detail are bindable print rows that hold codes in fixed
 * numbered slots. Day rows keep hours as TimeSpan while print rows use decimal, so a conversion
 * stands between the two. Day rows raise no change notification; print rows notify through
 * ZENRELORModel on every setter, using the property's exact name.
 */
using Libreria;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;

namespace GPStatisticaPresenze.Model
{
    /// <summary>
    /// One day for one work relationship. CaricaGPDatiGiornalieri assigns IdRapportoLavoro,
    /// ProgressivoAssunzione, RagionprineVane, IdCentroCosto and GPDatiGiornalieriDettaglio
    /// explicitly. The Ore fields get no explicit assignment there, so they hold whatever
    /// GestioneDB.CopiaProprieta leaves in them.
    /// </summary>
    public class GPDatiGiornalieri
    {
        public int IdRapportoLavoro { get; set; }
        public int ProgressivoAssunzione { get; set; }
        public string RagionprineVane { get; set; }
        public Nullable<TimeSpan> OreLavorate { get; set; }
        public Nullable<TimeSpan> OreStraordinario { get; set; }
        public Nullable<TimeSpan> OreStraordinarioSuccessivo { get; set; }
        public Nullable<TimeSpan> OreStraordinarioFestive { get; set; }
        public Nullable<TimeSpan> OreStraordinarioFestiveNotturno { get; set; }
        public Nullable<TimeSpan> OreStraordinarioNotturno { get; set; }
        public Nullable<TimeSpan> OreStraordinarioNotturnoSuccessivo { get; set; }
        public Nullable<TimeSpan> OreStraordinarioSabato { get; set; }
        public Nullable<TimeSpan> OreStraordinarioSabatoSuccessivo { get; set; }
        /// <summary>
        /// Typed as IEnumerable, so code that needs a count or an index must build one or rely on
        /// it being the List the provider assigns.
        /// </summary>
        public IEnumerable<GPDatiGiornalieriDettaglio> GPDatiGiornalieriDettaglio { get; set; }
        /// <summary>
        /// Null when no variant of the relationship starts on or before the day.
        /// </summary>
        public Nullable<int> IdCentroCosto { get; set; }
    }
    /// <summary>
    /// One detail line of a day: a Tipo string, the attendance code Id and its hours, copied field
    /// by field from the stored detail.
    /// </summary>
    public class GPDatiGiornalieriDettaglio
    {
        public string Tipo { get; set; }
        public int IdPresenzeCodici { get; set; }
        public Nullable<TimeSpan> Ore { get; set; }
    }
    /// <summary>
    /// A bindable print row holding the relationship Id, ProgressivoAssunzione, name and Pagina,
    /// ordinary and overtime hours, and three code and hours pairs in each of the G and M groups.
    /// </summary>
    public class StampaStatisticaPresenze : ZENRELORModel
    {
        private int idrapportolavoro;
        public int IdRapportoLavoro { get => idrapportolavoro; set { idrapportolavoro = value; OnPropertyChanged("IdRapportoLavoro"); } }
        private int pagina;
        public int Pagina { get => pagina; set { pagina = value; OnPropertyChanged("Pagina"); } }
        private int progressivoassunzione;
        public int ProgressivoAssunzione { get => progressivoassunzione; set { progressivoassunzione = value; OnPropertyChanged("ProgressivoAssunzione"); } }
        private string ragionprinevane;
        public string RagionprineVane { get => ragionprinevane; set { ragionprinevane = value; OnPropertyChanged("RagionprineVane"); } }
        private Nullable<decimal> oreordinarie;
        /// <summary>
        /// Nullable decimals keep a missing amount distinct from zero.
        /// </summary>
        public Nullable<decimal> OreOrdinarie { get => oreordinarie; set { oreordinarie = value; OnPropertyChanged("OreOrdinarie"); } }
        private Nullable<decimal> orestraordinario;
        public Nullable<decimal> OreStraordinario { get => orestraordinario; set { orestraordinario = value; OnPropertyChanged("OreStraordinario"); } }
        private string codicepresenzag1;
        /// <summary>
        /// Each code string is paired with the hours field that follows it, sharing its group
        /// letter and number.
        /// </summary>
        public string CodicePresenzaG1 { get => codicepresenzag1; set { codicepresenzag1 = value; OnPropertyChanged("CodicePresenzaG1"); } }
        private Nullable<decimal> orecodicepresenzag1;
        public Nullable<decimal> OreCodicePresenzaG1 { get => orecodicepresenzag1; set { orecodicepresenzag1 = value; OnPropertyChanged("OreCodicePresenzaG1"); } }
        private string codicepresenzag2;
        public string CodicePresenzaG2 { get => codicepresenzag2; set { codicepresenzag2 = value; OnPropertyChanged("CodicePresenzaG2"); } }
        private Nullable<decimal> orecodicepresenzag2;
        public Nullable<decimal> OreCodicePresenzaG2 { get => orecodicepresenzag2; set { orecodicepresenzag2 = value; OnPropertyChanged("OreCodicePresenzaG2"); } }
        private string codicepresenzag3;
        public string CodicePresenzaG3 { get => codicepresenzag3; set { codicepresenzag3 = value; OnPropertyChanged("CodicePresenzaG3"); } }
        private Nullable<decimal> orecodicepresenzag3;
        public Nullable<decimal> OreCodicePresenzaG3 { get => orecodicepresenzag3; set { orecodicepresenzag3 = value; OnPropertyChanged("OreCodicePresenzaG3"); } }
        private string codicepresenzam1;
        public string CodicePresenzaM1 { get => codicepresenzam1; set { codicepresenzam1 = value; OnPropertyChanged("CodicePresenzaM1"); } }
        private Nullable<decimal> orecodicepresenzam1;
        public Nullable<decimal> OreCodicePresenzaM1 { get => orecodicepresenzam1; set { orecodicepresenzam1 = value; OnPropertyChanged("OreCodicePresenzaM1"); } }
        private string codicepresenzam2;
        public string CodicePresenzaM2 { get => codicepresenzam2; set { codicepresenzam2 = value; OnPropertyChanged("CodicePresenzaM2"); } }
        private Nullable<decimal> orecodicepresenzam2;
        public Nullable<decimal> OreCodicePresenzaM2 { get => orecodicepresenzam2; set { orecodicepresenzam2 = value; OnPropertyChanged("OreCodicePresenzaM2"); } }
        private string codicepresenzam3;
        public string CodicePresenzaM3 { get => codicepresenzam3; set { codicepresenzam3 = value; OnPropertyChanged("CodicePresenzaM3"); } }
        private Nullable<decimal> orecodicepresenzam3;
        public Nullable<decimal> OreCodicePresenzaM3 { get => orecodicepresenzam3; set { orecodicepresenzam3 = value; OnPropertyChanged("OreCodicePresenzaM3"); } }
        private ObservableCollection<StampaStatisticaPresenzeDettaglio> stampastatisticapresenzedettaglio;
        /// <summary>
        /// OnPropertyChanged fires only when the whole collection is replaced. Adds and removes
        /// inside it are reported by the ObservableCollection's own CollectionChanged event.
        /// </summary>
        public ObservableCollection<StampaStatisticaPresenzeDettaglio> StampaStatisticaPresenzeDettaglio { get => stampastatisticapresenzedettaglio; set { stampastatisticapresenzedettaglio = value; OnPropertyChanged("StampaStatisticaPresenzeDettaglio"); } }
    }
    /// <summary>
    /// A detail print row holding up to three attendance codes side by side, each with its Id,
    /// code, description and hours.
    /// </summary>
    public class StampaStatisticaPresenzeDettaglio : ZENRELORModel
    {
        private string tipo;
        /// <summary>
        /// Copied as text, unlike the numbered slots, so it is shared by all three codes on the
        /// row.
        /// </summary>
        public string Tipo { get => tipo; set { tipo = value; OnPropertyChanged("Tipo"); } }
        private int idpresenzecodici1;
        /// <summary>
        /// The Id slots are plain int, so an unused slot reads 0 while its code, description and
        /// hours stay null.
        /// </summary>
        public int IdPresenzeCodici1 { get => idpresenzecodici1; set { idpresenzecodici1 = value; OnPropertyChanged("IdPresenzeCodici1"); } }
        private string codicepresenza1;
        public string CodicePresenza1 { get => codicepresenza1; set { codicepresenza1 = value; OnPropertyChanged("CodicePresenza1"); } }
        private string descrizionepresenza1;
        public string DescrizionePresenza1 { get => descrizionepresenza1; set { descrizionepresenza1 = value; OnPropertyChanged("DescrizionePresenza1"); } }
        private Nullable<decimal> ore1;
        public Nullable<decimal> Ore1 { get => ore1; set { ore1 = value; OnPropertyChanged("Ore1"); } }
        private int idpresenzecodici2;
        public int IdPresenzeCodici2 { get => idpresenzecodici2; set { idpresenzecodici2 = value; OnPropertyChanged("IdPresenzeCodici2"); } }
        private string codicepresenza2;
        public string CodicePresenza2 { get => codicepresenza2; set { codicepresenza2 = value; OnPropertyChanged("CodicePresenza2"); } }
        private string descrizionepresenza2;
        public string DescrizionePresenza2 { get => descrizionepresenza2; set { descrizionepresenza2 = value; OnPropertyChanged("DescrizionePresenza2"); } }
        private Nullable<decimal> ore2;
        public Nullable<decimal> Ore2 { get => ore2; set { ore2 = value; OnPropertyChanged("Ore2"); } }
        private int idpresenzecodici3;
        public int IdPresenzeCodici3 { get => idpresenzecodici3; set { idpresenzecodici3 = value; OnPropertyChanged("IdPresenzeCodici3"); } }
        private string codicepresenza3;
        public string CodicePresenza3 { get => codicepresenza3; set { codicepresenza3 = value; OnPropertyChanged("CodicePresenza3"); } }
        private string descrizionepresenza3;
        public string DescrizionePresenza3 { get => descrizionepresenza3; set { descrizionepresenza3 = value; OnPropertyChanged("DescrizionePresenza3"); } }
        private Nullable<decimal> ore3;
        public Nullable<decimal> Ore3 { get => ore3; set { ore3 = value; OnPropertyChanged("Ore3"); } }
    }
}
