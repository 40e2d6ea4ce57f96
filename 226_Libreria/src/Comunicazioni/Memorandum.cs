/*
 * Holds one memorandum record as a bindable model. Each property setter stores its backing field
 * and then passes the property's name to OnPropertyChanged. The string indexer implements
 * IDataErrorInfo by checking required fields. Asking about any one column runs all five rules, so
 * IsValid ends up describing the whole object while only the requested column's message is
 * returned. The constructor presets TipoDestinatari and both child collections, so a new instance
 * already passes one rule and starts with empty, non-null lists.
 */
using System;
using System.Collections.ObjectModel;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel;

namespace Libreria.Comunicazioni
{
    public class Memorandum : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        /// <summary>
        /// The nullable ints here and below (IdTecnico, IdAnagrafica, IdProvenienza) allow a record
        /// with no link at all. Only Id is non-nullable, and it defaults to 0.
        /// </summary>
        private int? idtecnico;
        private string tipo;
        private string tipodestinatari;
        private string oggetto;
        private string corpo;
        private string allegati;
        /// <summary>
        /// This field is non-nullable, so a fresh instance holds DateTime.MinValue, which the
        /// indexer treats as missing.
        /// </summary>
        private DateTime dataoraregistrazione;
        /// <summary>
        /// The sw fields are bool? and so have three states: true, false or null. The indexer
        /// checks none of them.
        /// </summary>
        private bool? swconfermaunica;
        private string luogo;
        /// <summary>
        /// Date and time are kept apart, with Data and DataFine as DateTime? and Ora and OraFine as
        /// TimeSpan?. Each part is set on its own, so a date may carry no time.
        /// </summary>
        private DateTime? data;
        private TimeSpan? ora;
        private DateTime? datafine;
        private TimeSpan? orafine;
        private bool? swinteragiornata;
        private string tiporicorrenza;
        private bool? swlunedi;
        private bool? swmartedi;
        private bool? swmercoledi;
        private bool? swgiovedi;
        private bool? swvenerdi;
        private bool? swsabato;
        private bool? swdomenica;
        private bool? swtutti;
        private bool? swescludifestivi;
        private int? idanagrafica;
        private string provenienza;
        private int? idprovenienza;
        private string mittente;
        /// <summary>
        /// Each list is created in the constructor. Only a setter that assigns null can make it
        /// null again.
        /// </summary>
        private ObservableCollection<Memorandumdestinatari> listadestinatari;
        private ObservableCollection<Memorandumletture> listaletture;
        /// <summary>
        /// Unlike the sw flags above, swLetto and selezione are plain bool, so they default to
        /// false rather than null.
        /// </summary>
        private bool swletto;
        private DateTime? giorno;
        private string descrizionetipo;
        private string descrizioneora;
        private string descrizioneorafine;
        private string direzione;
        private bool selezione;

        public int Id
        {
            get { return id; }
            // Every setter follows this pattern: store first, then notify. The string literal must
            // match the property name exactly, including the lower-case sw prefix on the flag
            // properties.
            set { id = value; OnPropertyChanged("Id"); }
        }

        public int? IdTecnico
        {
            get { return idtecnico; }
            set { idtecnico = value; OnPropertyChanged("IdTecnico"); }
        }

        [LunghezzaMax(1)]
        public string Tipo
        {
            get { return tipo; }
            set { tipo = value; OnPropertyChanged("Tipo"); }
        }

        [LunghezzaMax(1)]
        public string TipoDestinatari
        {
            get { return tipodestinatari; }
            set { tipodestinatari = value; OnPropertyChanged("TipoDestinatari"); }
        }

        [LunghezzaMax(255)]
        public string Oggetto
        {
            get { return oggetto; }
            set { oggetto = value; OnPropertyChanged("Oggetto"); }
        }

        [LunghezzaMax(999)]
        public string Corpo
        {
            get { return corpo; }
            set { corpo = value; OnPropertyChanged("Corpo"); }
        }
        [LunghezzaMax(999)]
        public string Allegati
        {
            get { return allegati; }
            set { allegati = value; OnPropertyChanged("Allegati"); }
        }

        public DateTime DataOraRegistrazione
        {
            get { return dataoraregistrazione; }
            set { dataoraregistrazione = value; OnPropertyChanged("DataOraRegistrazione"); }
        }

        public bool? swConfermaUnica
        {
            get { return swconfermaunica; }
            set { swconfermaunica = value; OnPropertyChanged("swConfermaUnica"); }
        }
        [LunghezzaMax(2)]
        public string Luogo
        {
            get { return luogo; }
            set { luogo = value; OnPropertyChanged("Luogo"); }
        }
        public DateTime? Data
        {
            get { return data; }
            set { data = value; OnPropertyChanged("Data"); }
        }
        public TimeSpan? Ora
        {
            get { return ora; }
            set { ora = value; OnPropertyChanged("Ora"); }
        }
        public DateTime? DataFine
        {
            get { return datafine; }
            set { datafine = value; OnPropertyChanged("DataFine"); }
        }
        public TimeSpan? OraFine
        {
            get { return orafine; }
            set { orafine = value; OnPropertyChanged("OraFine"); }
        }

        public bool? swInteraGiornata
        {
            get { return swinteragiornata; }
            set { swinteragiornata = value; OnPropertyChanged("swInteraGiornata"); }
        }
        [LunghezzaMax(1)]
        public string TipoRicorrenza
        {
            get { return tiporicorrenza; }
            set { tiporicorrenza = value; OnPropertyChanged("TipoRicorrenza"); }
        }
        public bool? swLunedi
        {
            get { return swlunedi; }
            set { swlunedi = value; OnPropertyChanged("swLunedi"); }
        }
        public bool? swMartedi
        {
            get { return swmartedi; }
            set { swmartedi = value; OnPropertyChanged("swMartedi"); }
        }
        public bool? swMercoledi
        {
            get { return swmercoledi; }
            set { swmercoledi = value; OnPropertyChanged("swMercoledi"); }
        }
        public bool? swGiovedi
        {
            get { return swgiovedi; }
            set { swgiovedi = value; OnPropertyChanged("swGiovedi"); }
        }

        public bool? swVenerdi
        {
            get { return swvenerdi; }
            set { swvenerdi = value; OnPropertyChanged("swVenerdi"); }
        }
        public bool? swSabato
        {
            get { return swsabato; }
            set { swsabato = value; OnPropertyChanged("swSabato"); }
        }
        public bool? swDomenica
        {
            get { return swdomenica; }
            set { swdomenica = value; OnPropertyChanged("swDomenica"); }
        }
        public bool? swTutti
        {
            get { return swtutti; }
            set { swtutti = value; OnPropertyChanged("swTutti"); }
        }
        public bool? swEscludiFestivi
        {
            get { return swescludifestivi; }
            set { swescludifestivi = value; OnPropertyChanged("swEscludiFestivi"); }
        }
        public int? IdAnagrafica
        {
            get { return idanagrafica; }
            set { idanagrafica = value; OnPropertyChanged("IdAnagrafica"); }
        }
        public string Provenienza
        {
            get { return provenienza; }
            set { provenienza = value; OnPropertyChanged("Provenienza"); }
        }
        public int? IdProvenienza
        {
            get { return idprovenienza; }
            set { idprovenienza = value; OnPropertyChanged("IdProvenienza"); }
        }

        /// <summary>
        /// There is no object-level error text; all messages come per column from the indexer
        /// below.
        /// </summary>
        public string Error => null;
        public string this[string columnName]
        {
            get
            {
                // IsValid is reset first, and any failing rule below clears it. The rules run
                // whatever columnName is, so IsValid covers the whole object. For example, with
                // Tipo empty, asking for "Oggetto" returns null but leaves IsValid false.
                IsValid = true;
                string result = "Campo obbligatorio";
                string msg = null;
                // Both null and empty count as missing, but whitespace-only text passes this
                // check.
                if (string.IsNullOrEmpty(Tipo))
                {
                    IsValid = false;
                    if (columnName == "Tipo") msg = result;
                }
                if (string.IsNullOrEmpty(TipoDestinatari))
                {
                    IsValid = false;
                    if (columnName == "TipoDestinatari") msg = result;
                }
                if (string.IsNullOrEmpty(Oggetto))
                {
                    IsValid = false;
                    if (columnName == "Oggetto") msg = result;
                }
                // MinValue is the default of a non-nullable DateTime, so a DataOraRegistrazione
                // that was never assigned fails here.
                if (DataOraRegistrazione == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "DataOraRegistrazione") msg = result;
                }
                // Data is nullable, and a null Data compares unequal to MinValue, so it passes.
                // Only an explicit DateTime.MinValue fails.
                if (Data == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "Data") msg = result;
                }
                // Columns without a rule, such as Corpo or Luogo, always get null, even when other
                // rules have set IsValid to false.
                return msg;
            }
        }

        public string Mittente
        {
            get { return mittente; }
            set { mittente = value; OnPropertyChanged("Mittente"); }
        }

        public System.Collections.ObjectModel.ObservableCollection<Memorandumdestinatari> ListaDestinatari
        {
            get { return listadestinatari; }
            // Replacing the whole list raises notification here. Adding or removing items is
            // reported by the ObservableCollection's own CollectionChanged, not by this setter.
            set { listadestinatari = value; OnPropertyChanged("ListaDestinatari"); }
        }

        public System.Collections.ObjectModel.ObservableCollection<Memorandumletture> ListaLetture
        {
            get { return listaletture; }
            set { listaletture = value; OnPropertyChanged("ListaLetture"); }
        }

        public bool swLetto
        {
            get { return swletto; }
            set { swletto = value; OnPropertyChanged("swLetto"); }
        }

        public DateTime? Giorno
        {
            get { return giorno; }
            set { giorno = value; OnPropertyChanged("Giorno"); }
        }

        public string DescrizioneTipo
        {
            get { return descrizionetipo; }
            set { descrizionetipo = value; OnPropertyChanged("DescrizioneTipo"); }
        }

        public string DescrizioneOra
        {
            get { return descrizioneora; }
            set { descrizioneora = value; OnPropertyChanged("DescrizioneOra"); }
        }

        public string DescrizioneOraFine
        {
            get { return descrizioneorafine; }
            set { descrizioneorafine = value; OnPropertyChanged("DescrizioneOraFine"); }
        }

        public string Direzione
        {
            get { return direzione; }
            set { direzione = value; OnPropertyChanged("Direzione"); }
        }

        public bool Selezione
        {
            get { return selezione; }
            set { selezione = value; OnPropertyChanged("Selezione"); }
        }

        public Memorandum()
        {
            // Because this goes through the setter, notification is raised during construction
            // too. The preset non-empty value means the TipoDestinatari rule passes on a new
            // instance.
            TipoDestinatari = "G";
            // Both lists start empty so callers can add items without a null check.
            ListaDestinatari = new System.Collections.ObjectModel.ObservableCollection<Memorandumdestinatari>();
            ListaLetture = new System.Collections.ObjectModel.ObservableCollection<Memorandumletture>();
        }
    }
}
