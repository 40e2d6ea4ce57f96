/*
 * Holds one authorisation record as a bindable model built on ZENRELORModel. Each public property
 * wraps a private field, and its setter stores the value and then calls the inherited
 * OnPropertyChanged with the property's name. No setter compares the old and new values, validates
 * input or touches another property. Setting the same value twice therefore raises two
 * notifications, and properties can be assigned in any order. The attributes on the properties are
 * metadata only: assigning a value does not run them, so any check they imply happens only in code
 * that reads them.
 */
using System.Collections.ObjectModel;
using Libreria;

namespace CalcoliMensili.Model
{
    public class Autorizzazionicig : ZENRELORModel
    {
        private int id;
        private int idaziendeenti;
        private string? tipo;
        private short anno;
        /// <summary>
        /// Mese is a byte, so the type alone allows 0 to 255; CifreIntere(2) is attached metadata,
        /// not a bound the setter enforces.
        /// </summary>
        private byte mese;
        private string? numeroautorizzazione;
        /// <summary>
        /// The sw flags are nullable and have three states, so null is distinct from false and
        /// callers must decide how an unset flag counts.
        /// </summary>
        private bool? swpagamentodiretto;
        private bool? swcontributoaddizionale;
        private bool? swdlgs1482015;
        /// <summary>
        /// Stored independently of swDlgs1482015; nothing here clears or requires this value when
        /// that flag is false or null.
        /// </summary>
        private short? contributoaddizionaledlgs1482015;
        /// <summary>
        /// Starts as null, so code that adds detail rows must create the collection first.
        /// </summary>
        private ObservableCollection<Autorizzazionecigdettaglio>? autorizzazionecigdettaglio;
        private string? tipofondo;
        private bool? swcovid19;
        private string? tipocovid;
        private bool? swuniemenscig;


        public int Id
        {
            get => id;
            set
            {
                id = value;
                // The string must match the property name exactly; if the property is renamed
                // without updating it, listeners keep waiting for a name that is never raised.
                OnPropertyChanged("Id");
            }
        }

        public int IdAziendeEnti
        {
            get => idaziendeenti;
            set
            {
                idaziendeenti = value;
                OnPropertyChanged("IdAziendeEnti");
            }
        }

        [LunghezzaMax(1)]
        public string? Tipo
        {
            get => tipo;
            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }

        [CifreIntere(4)]
        public short Anno
        {
            get => anno;
            set
            {
                anno = value;
                OnPropertyChanged("Anno");
            }
        }

        [CifreIntere(2)]
        public byte Mese
        {
            get => mese;
            set
            {
                mese = value;
                OnPropertyChanged("Mese");
            }
        }

        [LunghezzaMax(16)]
        public string? NumeroAutorizzazione
        {
            get => numeroautorizzazione;
            set
            {
                numeroautorizzazione = value;
                OnPropertyChanged("NumeroAutorizzazione");
            }
        }

        public bool? swPagamentoDiretto
        {
            get => swpagamentodiretto;
            set
            {
                swpagamentodiretto = value;
                OnPropertyChanged("swPagamentoDiretto");
            }
        }

        public bool? swContributoAddizionale
        {
            get => swcontributoaddizionale;
            set
            {
                swcontributoaddizionale = value;
                OnPropertyChanged("swContributoAddizionale");
            }
        }

        public bool? swDlgs1482015
        {
            get => swdlgs1482015;
            set
            {
                swdlgs1482015 = value;
                OnPropertyChanged("swDlgs1482015");
            }
        }

        [CifreIntere(2)]
        public short? ContributoAddizionaleDlgs1482015
        {
            get => contributoaddizionaledlgs1482015;
            set
            {
                contributoaddizionaledlgs1482015 = value;
                OnPropertyChanged("ContributoAddizionaleDlgs1482015");
            }
        }

        public ObservableCollection<Autorizzazionecigdettaglio>? Autorizzazionecigdettaglio
        {
            get => autorizzazionecigdettaglio;
            set
            {
                // Only replacing the whole collection raises this notification. Adding or removing
                // items in the existing collection goes through ObservableCollection's own
                // CollectionChanged event instead.
                autorizzazionecigdettaglio = value;
                OnPropertyChanged("Autorizzazionecigdettaglio");
            }
        }

        [LunghezzaMax(1)]
        public string? TipoFondo
        {
            get => tipofondo;
            set
            {
                tipofondo = value;
                OnPropertyChanged("TipoFondo");
            }
        }

        public bool? swCovid19
        {
            get => swcovid19;
            set
            {
                swcovid19 = value;
                OnPropertyChanged("swCovid19");
            }
        }

        /// <summary>
        /// Unlike Tipo and TipoFondo, TipoCovid carries no LunghezzaMax attribute, and nothing here
        /// ties it to swCovid19.
        /// </summary>
        public string? TipoCovid
        {
            get => tipocovid;
            set
            {
                tipocovid = value;
                OnPropertyChanged("TipoCovid");
            }
        }

        public bool? swUniemensCig
        {
            get => swuniemenscig;
            set
            {
                swuniemenscig = value;
                OnPropertyChanged("swUniemensCig");
            }
        }
    }
}
