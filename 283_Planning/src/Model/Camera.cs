/*
 * Holds one bookable resource of a lodging structure as a bindable model: code, sort order,
 * description, type and its colours, grouping and a planning highlight flag. Each property except
 * swdacancellare stores into its private field and then passes its own name to the inherited
 * OnPropertyChanged. There is no equality check, so every assignment is reported, even when the
 * new value equals the old one. The class holds no other logic, so defaults and checks live
 * outside it.
 */
using Libreria;

namespace Planning.Model
{
    public class Camera : ZENRELORModel
    {
        private int id;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }
        /// <summary>
        /// A plain auto-property with no change report: unlike the other properties, setting it
        /// never calls OnPropertyChanged, so nothing announces when it changes.
        /// </summary>
        public bool swdacancellare { get; set; }
        private string? codice;
        public string? Codice
        {
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged(nameof(Codice));
            }
        }
        private int idstrutturaricettiva;
        public int IdStrutturaRicettiva
        {
            get { return idstrutturaricettiva; }
            set
            {
                idstrutturaricettiva = value;
                OnPropertyChanged(nameof(IdStrutturaRicettiva));
            }
        }
        private int ordine;
        public int Ordine
        {
            get { return ordine; }
            set
            {
                ordine = value;
                OnPropertyChanged(nameof(Ordine));
            }
        }
        private string descrizione;
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged(nameof(Descrizione));
            }
        }
        private int idtipologia;
        public int IdTipologia
        {
            get { return idtipologia; }
            set
            {
                idtipologia = value;
                OnPropertyChanged(nameof(IdTipologia));
            }
        }
        /// <summary>
        /// Nullable, so a camera can have no grouping at all; null is distinct from 0.
        /// </summary>
        private int? raggruppamento;
        public int? Raggruppamento
        {
            get { return raggruppamento; }
            set
            {
                raggruppamento = value;
                OnPropertyChanged(nameof(Raggruppamento));
            }
        }
        private string tipologia;
        public string Tipologia
        {
            get { return tipologia; }
            set
            {
                tipologia = value;
                OnPropertyChanged(nameof(Tipologia));
            }
        }
        private string? colorerisorsa;
        public string? ColoreRisorsa
        {
            get { return colorerisorsa; }
            set
            {
                colorerisorsa = value;
                OnPropertyChanged(nameof(ColoreRisorsa));
            }
        }
        private string? coloretipologia;
        public string? ColoreTipologia
        {
            get { return coloretipologia; }
            set
            {
                coloretipologia = value;
                OnPropertyChanged(nameof(ColoreTipologia));
            }
        }

        /// <summary>
        /// A nullable bool, so the flag has three states: true, false and null for not set.
        /// </summary>
        private bool? swevidenziaplanning;

        public bool? swEvidenziaPlanning
        {
            get { return swevidenziaplanning; }
            set {
                swevidenziaplanning = value;
                OnPropertyChanged(nameof(swEvidenziaPlanning));
            }
        }

    }
}
