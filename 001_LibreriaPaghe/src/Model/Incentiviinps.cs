/*
 * Holds one INPS incentive as a bindable record of twenty-two properties, each backed by a private
 * field. Every setter writes its field and then raises OnPropertyChanged from ZENRELORModel with
 * the property's name, without comparing old and new values. Filling all properties in one copy
 * therefore raises twenty-two notifications. Since values are copied by name, each property name
 * must stay equal to its column for the property to be filled.
 */
using Libreria;

namespace LibreriaPaghe.Model
{
    /// <summary>
    /// One INPS incentive, as read from the incentiviinps table of the Files database
    /// (GestioneDB.CaricaDatiFiles copies the columns by name). Varie.GetIncentivo hands it on.
    /// </summary>
    public class Incentiviinps : ZENRELORModel
    {
        /// <summary>
        /// Every field is either nullable or a string, so a reader must treat null as possible for
        /// each one. Each bool? flag has three states, not two.
        /// </summary>
        private string codice;
        private int? durata;
        private int? duratatd;
        private string causalecorrente;
        private string causalearretrati;
        private int? decorrenza;
        private int? mesixarretrati;
        /// <summary>
        /// Thresholds and percentages use decimal?, which keeps base-ten amounts such as 0.1 exact,
        /// unlike double.
        /// </summary>
        private decimal? sogliamese;
        private decimal? sogliagg;
        private string calcolo;
        private string descrizione;
        private bool? swazzeramentodsud;
        private decimal? percentualectrdatore;
        private decimal? percentualectrdatoretd;
        private decimal? percentualeimponibilprinevane;
        private string causaleeccedenza;
        private bool? swsottrazionegeco;
        private bool? swsottrazionedsud;
        private bool? swdodicesimo;
        private bool? swcontrollomassimale;
        private bool? swcontrollotrasformazione;
        private bool? swcontrollomassimalemese;

        public string Codice { get { return codice; } set { codice = value; OnPropertyChanged("Codice"); } }
        /// <summary>
        /// Durata and DurataTD are plain int? values with no range check in the setter, so zero and
        /// negative values are stored as given.
        /// </summary>
        public int? Durata { get { return durata; } set { durata = value; OnPropertyChanged("Durata"); } }
        public int? DurataTD { get { return duratatd; } set { duratatd = value; OnPropertyChanged("DurataTD"); } }
        public string CausaleCorrente { get { return causalecorrente; } set { causalecorrente = value; OnPropertyChanged("CausaleCorrente"); } }
        public string CausaleArretrati { get { return causalearretrati; } set { causalearretrati = value; OnPropertyChanged("CausaleArretrati"); } }
        public int? Decorrenza { get { return decorrenza; } set { decorrenza = value; OnPropertyChanged("Decorrenza"); } }
        public int? MesiXArretrati { get { return mesixarretrati; } set { mesixarretrati = value; OnPropertyChanged("MesiXArretrati"); } }
        public decimal? SogliaMese { get { return sogliamese; } set { sogliamese = value; OnPropertyChanged("SogliaMese"); } }
        public decimal? SogliaGG { get { return sogliagg; } set { sogliagg = value; OnPropertyChanged("SogliaGG"); } }
        public string Calcolo { get { return calcolo; } set { calcolo = value; OnPropertyChanged("Calcolo"); } }
        public string Descrizione { get { return descrizione; } set { descrizione = value; OnPropertyChanged("Descrizione"); } }
        /// <summary>
        /// Because the sw flags are bool?, a test such as swAzzeramentoDSUD == true treats null the
        /// same as false, and GetValueOrDefault() does the same explicitly.
        /// </summary>
        public bool? swAzzeramentoDSUD { get { return swazzeramentodsud; } set { swazzeramentodsud = value; OnPropertyChanged("swAzzeramentoDSUD"); } }
        public decimal? PercentualeCtrDatore { get { return percentualectrdatore; } set { percentualectrdatore = value; OnPropertyChanged("PercentualeCtrDatore"); } }
        public decimal? PercentualeCtrDatoreTD { get { return percentualectrdatoretd; } set { percentualectrdatoretd = value; OnPropertyChanged("PercentualeCtrDatoreTD"); } }
        /// <summary>
        /// PercentualeImponibilprineVane raises its change under this exact spelling. A binding or
        /// copy keyed on any other spelling would miss it.
        /// </summary>
        public decimal? PercentualeImponibilprineVane { get { return percentualeimponibilprinevane; } set { percentualeimponibilprinevane = value; OnPropertyChanged("PercentualeImponibilprineVane"); } }
        public string CausaleEccedenza { get { return causaleeccedenza; } set { causaleeccedenza = value; OnPropertyChanged("CausaleEccedenza"); } }
        public bool? swSottrazioneGECO { get { return swsottrazionegeco; } set { swsottrazionegeco = value; OnPropertyChanged("swSottrazioneGECO"); } }
        public bool? swSottrazioneDSUD { get { return swsottrazionedsud; } set { swsottrazionedsud = value; OnPropertyChanged("swSottrazioneDSUD"); } }
        public bool? swDodicesimo { get { return swdodicesimo; } set { swdodicesimo = value; OnPropertyChanged("swDodicesimo"); } }
        public bool? swControlloMassimale { get { return swcontrollomassimale; } set { swcontrollomassimale = value; OnPropertyChanged("swControlloMassimale"); } }
        public bool? swControlloTrasformazione { get { return swcontrollotrasformazione; } set { swcontrollotrasformazione = value; OnPropertyChanged("swControlloTrasformazione"); } }
        public bool? swControlloMassimaleMese { get { return swcontrollomassimalemese; } set { swcontrollomassimalemese = value; OnPropertyChanged("swControlloMassimaleMese"); } }
    }
}
