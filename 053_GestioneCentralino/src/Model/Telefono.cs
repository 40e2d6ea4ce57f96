/*
 * Defines the bindable records for a phone switchboard: call and wake-up rows, extensions, plain
 * resource rows, and phone plans with their cost entries. Every class except Risorse derives from
 * ZENRELORModel and calls OnPropertyChanged in each setter, so bound views refresh. Some setters
 * also notify computed properties that depend on them. Telefono and Interni implement
 * IDataErrorInfo: each lookup re-checks every required field, sets IsValid for the whole record,
 * and returns text only for the column asked. On Telefono, DataSveglia and OraSveglia each rewrite
 * one half of DataOra. Interni.Risorsa copies the chosen resource's Id and Codice into IdRisorsa
 * and Camera.
 */
using System;
using System.ComponentModel;
using Libreria;


namespace GestioneCentralino.Model
    {
    /// <summary>
    /// Holds both call rows and wake-up rows in the same fields; the view model builds wake-ups
    /// with Tipo set to SVA or SVC.
    /// </summary>
    public class Telefono:Libreria.ZENRELORModel, IDataErrorInfo
        {
        private int id;
        public int Id { get { return this.id; } set { this.id = value; this.OnPropertyChanged("Id"); } }

        private string tipo;
        /// <summary>
        /// Setting Tipo also notifies DescrizioneTipoSveglia, because that label is computed from
        /// Tipo; without this, a bound label would keep the old text.
        /// </summary>
        [LunghezzaMax(3)]
        public string Tipo { get { return this.tipo; } set { this.tipo = value; this.OnPropertyChanged("Tipo"); this.OnPropertyChanged("DescrizioneTipoSveglia"); } }

        private int interno;
        public int Interno { get { return this.interno; } set { this.interno = value; this.OnPropertyChanged("Interno"); } }

        private DateTime dataora;
        public DateTime DataOra { get { return this.dataora; } set { this.dataora = value; this.OnPropertyChanged("DataOra"); } }

        private string numerotelefono;
        [LunghezzaMax(20)]
        public string NumeroTelefono { get { return this.numerotelefono; } set { this.numerotelefono = value; this.OnPropertyChanged("NumeroTelefono"); } }

        private int? quantita;
        public int? Quantita { get { return this.quantita; } set { this.quantita = value; this.OnPropertyChanged("Quantita"); } }

        private TimeSpan? durata;
        public TimeSpan? Durata { get { return this.durata; } set { this.durata = value; this.OnPropertyChanged("Durata"); } }

        private decimal? importo;
        /// <summary>
        /// Nullable amount limited by the CifreIntere and CifreDecimali attributes to four integer
        /// digits and two decimals.
        /// </summary>
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? Importo { get { return this.importo; } set { this.importo = value; this.OnPropertyChanged("Importo"); } }

        private DateTime dataimpostazione;
        public DateTime DataImpostazione { get { return this.dataimpostazione; } set { this.dataimpostazione = value; this.OnPropertyChanged("DataImpostazione"); } }

        private int? internoimpostazione;
        public int? InternoImpostazione { get { return this.internoimpostazione; } set { this.internoimpostazione = value; this.OnPropertyChanged("InternoImpostazione"); } }

        private string note;
        [LunghezzaMax(50)]
        public string Note { get { return this.note; } set { this.note = value; this.OnPropertyChanged("Note"); } }

        private string codiceaddebito;
        [LunghezzaMax(10)]
        public string CodiceAddebito
            {
            get { return this.codiceaddebito; }
            set { this.codiceaddebito = value; this.OnPropertyChanged("CodiceAddebito"); }
            }

        private int? idaddebito;
        public int? IdAddebito
            {
            get { return this.idaddebito; }
            // Also notifies swAddebitata, because that flag's getter is derived from IdAddebito.
            set { this.idaddebito = value; this.OnPropertyChanged("IdAddebito"); this.OnPropertyChanged("swAddebitata"); }
            } 

        #region Metodi IDataErrorInfo
        public string Error
            {
            get { return null; }
            }
        
        /// <summary>
        /// All four checks run on every lookup, whatever columnName is, so IsValid describes the
        /// whole record after any lookup. ris gets the message only when the failing field is the
        /// one asked for. Example: Tipo empty, Interno 5, columnName "Interno" leaves IsValid false
        /// and returns null.
        /// </summary>
        public string this[string columnName]
            {
            get
                {
                this.IsValid = true;
                string message = "Campo obbligatorio";
                string ris = null;

                if (String.IsNullOrEmpty(this.Tipo))
                    {
                    this.IsValid = false;
                    if (columnName == "Tipo") ris = message;
                    }
                // An int cannot be null, so 0 stands for an extension that was never entered.
                if (this.Interno == 0)
                    {
                    this.IsValid = false;
                    if (columnName == "Interno") ris = message;
                    }
                // DateTime.MinValue is the default of an unset DateTime, so it counts as missing.
                if (this.DataOra == DateTime.MinValue)
                    {
                    this.IsValid = false;
                    if (columnName == "DataOra") ris = message;
                    }         
                if (this.DataImpostazione == DateTime.MinValue)
                    {
                    this.IsValid = false;
                    if (columnName == "DataImpostazione") ris = message;
                    }

                return ris;
                }
            }
        #endregion

        #region SVEGLIE
        private DateTime datasveglia;
        public DateTime DataSveglia 
            { 
            get 
                { 
                return this.datasveglia; 
                } 
            // Replaces only the date part of DataOra and keeps its time of day; the time carried
            // in value is dropped. Example: DataOra at day A 07:30, DataSveglia set to day B
            // 14:00, gives DataOra at day B 07:30.
            set 
                {
                this.datasveglia = value;
                this.OnPropertyChanged("DataSveglia");

                DateTime appo = value.Date;
                this.DataOra = appo.AddSeconds(this.DataOra.TimeOfDay.TotalSeconds);
                }
            }

        private TimeSpan orasveglia;
        public TimeSpan OraSveglia
            {
            get
                {
                return this.orasveglia;
                }
            // Replaces only the time part of DataOra and keeps its date. A span of 24 hours or
            // more spills into later days: 25:00 gives the next day at 01:00. datasveglia and
            // orasveglia are not updated when DataOra is set directly.
            set
                {
                this.orasveglia = value;
                this.OnPropertyChanged("OraSveglia");

                this.DataOra = this.DataOra.Date.AddSeconds(value.TotalSeconds);
                }
            }

        /// <summary>
        /// The view model sets 11 for an activation; any other value creates a cancellation.
        /// </summary>
        private int tiposveglia;
        public int TipoSveglia { get { return this.tiposveglia; } set { this.tiposveglia = value; this.OnPropertyChanged("TipoSveglia"); } }

        // -------------- PROPRIETA' AUSILIARIE ---------------
        public string DescrizioneTipoSveglia
            {
            get
                {
                // Maps the three wake-up codes to labels; any other Tipo, null included, matches
                // no case and yields an empty string.
                string ris=string.Empty;
                switch (this.Tipo)
                    {
                    case "SVA": ris = "ATTIVAZIONE"; break;
                    case "SVC": ris = "CANCELLAZIONE"; break;
                    case "SVI": ris = "INOLTRO"; break;
                    }
                return ris;
                }
            }

        private bool swaddebitata;
        public bool swAddebitata 
            { 
            get 
                {
                // The read value always comes from IdAddebito.HasValue, so the flag turns true as
                // soon as a charge id is set.
                bool ris = this.IdAddebito.HasValue; 
                
                return ris; 
                }
            set { this.swaddebitata = value; this.OnPropertyChanged("swAddebitata"); }
            }
        #endregion
        }


    /// <summary>
    /// An extension record, optionally linked to a room resource through IdRisorsa and Camera.
    /// </summary>
    public class Interni : Libreria.ZENRELORModel, IDataErrorInfo
        {
        private int id;
        public int Id { get { return this.id; } set { this.id = value; this.OnPropertyChanged("Id"); } }

        private int interno;
        public int Interno { get { return this.interno; } set { this.interno = value; this.OnPropertyChanged("Interno"); } }

        private string descrizione;
        [LunghezzaMax(20)]
        public string Descrizione { get { return this.descrizione; } set { this.descrizione = value; this.OnPropertyChanged("Descrizione"); } }

        private int? idrisorsa;
        public int? IdRisorsa { get { return this.idrisorsa; } set { this.idrisorsa = value; this.OnPropertyChanged("IdRisorsa"); } }

        private string voipname;
        [LunghezzaMax(20)]
        public string VoipName { get { return this.voipname; } set { this.voipname = value; this.OnPropertyChanged("VoipName"); } }

        #region Metodi IDataErrorInfo
        public string Error
            {
            get { return null; }
            }

        public string this[string columnName]
            {
            get
                {
                // Only Interno is required here; a value of 0 marks the record invalid.
                this.IsValid = true;
                string message = "Campo obbligatorio";
                string ris = null;

                if (this.Interno == 0)
                    {
                    this.IsValid = false;
                    if (columnName == "Interno") ris = message;
                    }                

                return ris;
                }
            }
        #endregion

        // --------- PROPRIETA' AUSILIARIE --------------
        private string camera;
        public string Camera { get { return this.camera; } set { this.camera = value; this.OnPropertyChanged("Camera"); } }

        private Risorse risorsa;
        public Risorse Risorsa 
            {
            get { return risorsa; }
            set 
                { 
                risorsa = value;
                
                // A null resource, or one with an empty Codice, clears the link. The blank
                // placeholder (Id 0, Codice "") that the view model puts first in ListaCamere
                // therefore unlinks the extension instead of storing Id 0.
                if (value == null || String.IsNullOrEmpty(value.Codice))
                    {
                    this.IdRisorsa = null;
                    this.Camera = string.Empty;
                    }
                else
                    {
                    this.IdRisorsa = value.Id;
                    this.Camera = value.Codice; 
                    }

                this.OnPropertyChanged("Risorsa"); 
                }
            }
        }


    /// <summary>
    /// Plain auto-properties with no change notification, so editing a field does not refresh
    /// bindings; only replacing the whole object does.
    /// </summary>
    public class Risorse
        {
        public int Id { get; set; }
        public int IdStrutturaRicettiva { get; set; }
        public int IdTipologieRisorse { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public byte? Raggruppamento { get; set; }
        public short? Ordine { get; set; }
        public short? QuantitaMassima { get; set; }
        public bool? swEsterna { get; set; }
        public byte? GiorniFornitura { get; set; }
        public bool? swObsoleto { get; set; }
        public decimal? ImportoCoperto { get; set; }
        public decimal? PercentualeServizio { get; set; }
        public int? IdReparto { get; set; }
        public bool? swDaRifare { get; set; }
        public int? Sezionale { get; set; }
        public int? Cassa { get; set; }
        }


    public class Pianitelefonici:Libreria.ZENRELORModel
        {
        private int id;
        public int Id { get { return this.id; } set { this.id = value; this.OnPropertyChanged("Id"); } }

        private string descrizione;
        [LunghezzaMax(60)]
        public string Descrizione { get { return this.descrizione; } set { this.descrizione = value; this.OnPropertyChanged("Descrizione"); } }

        /// <summary>
        /// The setter notifies only when the whole list is replaced; the ObservableCollection
        /// reports its own item adds and removes.
        /// </summary>
        private System.Collections.ObjectModel.ObservableCollection<Pianitelefonicicosti> listacosti;
        public System.Collections.ObjectModel.ObservableCollection<Pianitelefonicicosti> ListaCosti 
            { get { return this.listacosti; } set { this.listacosti = value; this.OnPropertyChanged("ListaCosti"); } }
        }

    public class Pianitelefonicicosti : Libreria.ZENRELORModel
        {
        private int id;
        public int Id { get { return this.id; } set { this.id = value; this.OnPropertyChanged("Id"); } }

        private string descrizione;
        [LunghezzaMax(60)]
        public string Descrizione { get { return this.descrizione; } set { this.descrizione = value; this.OnPropertyChanged("Descrizione"); } }
        }
    }
