/*
 * Holds one ServiziReparti entry as bindable state: service ids, codes and descriptions, IdReparto
 * and IdGrupppoMerceologico data, a base Prezzo with four further nullable prices, flags, a
 * colour, OrdineVenditaBanco and quantity tracking. Each setter stores its field and calls the
 * inherited OnPropertyChanged. The only logic is that setting Quantita or QuantitaUtilizzata
 * recomputes QuantitaResidua through that property's own setter, so all three values are notified
 * together. Ordinato refers to one of these entries through its Servizio property.
 */
using Controlli.Mine;
using Libreria;
using Microsoft.EntityFrameworkCore;
using System;


namespace GestionePuntiAddebito.Model
{
    public class ServiziReparti : ZENRELORModel
    {
        /// <summary>
        /// Nothing initialises these: ints and decimals start at 0, strings at null, nullable
        /// prices and flags at null, and colore at default(Color).
        /// </summary>
        private int id; private int idstrutturaricettiva; private int idreparto; private string descrizionereparto; private int idgruppomerceologico; private string descrizionegruppomerceologico; private bool swsolofoodgruppomerceologico; private Decimal? prezzo;
        private int idservizio; private string codiceservizio; private string descrizioneservizio; private string descrizionevariabileservizio; private string? descrizioneservizioperstampa; private Decimal? prezzo1; private Decimal? prezzo2; private Decimal? prezzo3; private Decimal? prezzo4; private string codiceivaservizio;
        private bool? swvenditapeso; private bool? swpiattolibero; private bool? swescludigruppomerceologico; private string tipo; private bool? swpiattosostitutivo;
        private System.Windows.Media.Color colore; private int ordinevenditabanco; private decimal quantita; private decimal quantitautilizzata; private decimal quantitaresidua; private string? descrizioneoriginale;
        private bool? htlswprezzoforfait;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        public int IdStrutturaRicettiva
        {
            get { return idstrutturaricettiva; }
            set
            {
                idstrutturaricettiva = value;
                OnPropertyChanged("IdStrutturaRicettiva");
            }
        }
        public int IdReparto
        {
            get { return idreparto; }
            set
            {
                idreparto = value;
                OnPropertyChanged("IdReparto");
            }
        }
        /// <summary>
        /// Bindings must use the property name as spelled here, DecrizioneReparto, which is also
        /// the name passed to OnPropertyChanged.
        /// </summary>
        public string DecrizioneReparto
        {
            get { return descrizionereparto; }
            set
            {
                descrizionereparto = value;
                OnPropertyChanged("DecrizioneReparto");
            }
        }
        /// <summary>
        /// Bindings must use the name as spelled here, IdGrupppoMerceologico, which matches the
        /// string given to OnPropertyChanged.
        /// </summary>
        public int IdGrupppoMerceologico
        {
            get { return idgruppomerceologico; }
            set
            {
                idgruppomerceologico = value;
                OnPropertyChanged("IdGrupppoMerceologico");
            }
        }
        public string DescrizioneGruppoMerceologico
        {
            get { return descrizionegruppomerceologico; }
            set
            {
                descrizionegruppomerceologico = value;
                OnPropertyChanged("DescrizioneGruppoMerceologico");
            }
        }
        public bool swSoloFoodGruppoMerceologico
        {
            get { return swsolofoodgruppomerceologico; }
            set
            {
                swsolofoodgruppomerceologico = value;
                OnPropertyChanged("swSoloFoodGruppoMerceologico");
            }
        }
        /// <summary>
        /// Nullable like Prezzo1 to Prezzo4; nothing in this class chooses among these prices or
        /// falls back from one to another.
        /// </summary>
        public Decimal? Prezzo
        {
            get { return prezzo; }
            set
            {
                prezzo = value;
                OnPropertyChanged("Prezzo");
            }
        }
        public int IdServizio
        {
            get { return idservizio; }
            set
            {
                idservizio = value;
                OnPropertyChanged("IdServizio");
            }
        }
        public string CodiceServizio
        {
            get { return codiceservizio; }
            set
            {
                codiceservizio = value;
                OnPropertyChanged("CodiceServizio");
            }
        }
        public string DescrizioneServizio
        {
            get { return descrizioneservizio; }
            set
            {
                descrizioneservizio = value;
                OnPropertyChanged("DescrizioneServizio");
            }
        }
        public string DescrizioneVariabileServizio
        {
            get { return descrizionevariabileservizio; }
            set
            {
                descrizionevariabileservizio = value;
                OnPropertyChanged("DescrizioneVariabileServizio");
            }
        }
        public string DescrizioneServizioPerStampa
        {
            get { return descrizioneservizioperstampa; }
            set
            {
                descrizioneservizioperstampa = value;
                OnPropertyChanged("DescrizioneServizioPerStampa");
            }
        }
        public Decimal? Prezzo1
        {
            get { return prezzo1; }
            set
            {
                prezzo1 = value;
                OnPropertyChanged("Prezzo1");
            }
        }
        public Decimal? Prezzo2
        {
            get { return prezzo2; }
            set
            {
                prezzo2 = value;
                OnPropertyChanged("Prezzo2");
            }
        }
        public Decimal? Prezzo3
        {
            get { return prezzo3; }
            set
            {
                prezzo3 = value;
                OnPropertyChanged("Prezzo3");
            }
        }
        public Decimal? Prezzo4
        {
            get { return prezzo4; }
            set
            {
                prezzo4 = value;
                OnPropertyChanged("Prezzo4");
            }
        }
        public string CodiceIvaServizio
        {
            get { return codiceivaservizio; }
            set
            {
                codiceivaservizio = value;
                OnPropertyChanged("CodiceIvaServizio");
            }
        }
        public bool? swVenditaPeso
        {
            get { return swvenditapeso; }
            set
            {
                swvenditapeso = value;
                OnPropertyChanged("swVenditaPeso");
            }
        }
        public bool? swPiattoLibero
        {
            get { return swpiattolibero; }
            set
            {
                swpiattolibero = value;
                OnPropertyChanged("swPiattoLibero");
            }
        }
        public bool? swEscludiGruppoMerceologico
        {
            get { return swescludigruppomerceologico; }
            set
            {
                swescludigruppomerceologico = value;
                OnPropertyChanged("swEscludiGruppoMerceologico");
            }
        }
        public string Tipo
        {
            get { return tipo; }
            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }
        public bool? swPiattoSostitutivo
        {
            get { return swpiattosostitutivo; }
            set
            {
                swpiattosostitutivo = value;
                OnPropertyChanged("swPiattoSostitutivo");
            }
        }
        /// <summary>
        /// A WPF Color struct, so it is never null; an entry that was never coloured holds
        /// default(Color).
        /// </summary>
        public System.Windows.Media.Color Colore
        {
            get { return colore; }
            set
            {
                colore = value;
                OnPropertyChanged("Colore");
            }
        }
        public int OrdineVenditaBanco
        {
            get { return ordinevenditabanco; }
            set
            {
                ordinevenditabanco = value;
                OnPropertyChanged("OrdineVenditaBanco");
            }
        }
        /// <summary>
        /// Setting it recomputes QuantitaResidua from the current QuantitaUtilizzata. Example: with
        /// QuantitaUtilizzata 3, setting Quantita to 10 makes QuantitaResidua 7.
        /// </summary>
        public decimal Quantita
        {
            get { return quantita; }
            set
            {
                quantita = value;
                OnPropertyChanged("Quantita");
                AggiornaResiduo();
            }
        }
        /// <summary>
        /// Also recomputes QuantitaResidua. Nothing stops it exceeding Quantita, so Quantita 2 and
        /// QuantitaUtilizzata 5 give a residue of -3.
        /// </summary>
        public decimal QuantitaUtilizzata
        {
            get { return quantitautilizzata; }
            set
            {
                quantitautilizzata = value;
                OnPropertyChanged("QuantitaUtilizzata");
                AggiornaResiduo();
            }
        }
        /// <summary>
        /// Can be set directly, but the next change to Quantita or QuantitaUtilizzata overwrites it
        /// with their difference.
        /// </summary>
        public decimal QuantitaResidua
        {
            get { return quantitaresidua; }
            set
            {
                quantitaresidua = value;
                OnPropertyChanged("QuantitaResidua");
            }
        }
        public string DescrizioneOriginale
        {
            get { return descrizioneoriginale; }
            set
            {
                descrizioneoriginale = value;
                OnPropertyChanged("DescrizioneOriginale");
            }
        }
        /// <summary>
        /// Writes through the QuantitaResidua setter rather than the field, so that change is
        /// notified as well. Each call recomputes from both current values, so the order in which
        /// Quantita and QuantitaUtilizzata are set does not change the final residue.
        /// </summary>
        private void AggiornaResiduo()
        {
            QuantitaResidua = Quantita - QuantitaUtilizzata;
        }
        public bool? htlswPrezzoForfait
        {
            get { return htlswprezzoforfait; }
            set { htlswprezzoforfait = value; OnPropertyChanged("htlswPrezzoForfait"); }
        }
    }
}
