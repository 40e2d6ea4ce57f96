/*
 * Holds one unit as a bindable record: every setter stores its value and then raises change
 * notification under its own property name. The constructor creates the three child lists, so they
 * start empty rather than null. The owner and tenant Anagrafica objects feed two read-only tooltip
 * strings, each built from that person's contact fields. The IDataErrorInfo indexer recomputes the
 * inherited IsValid flag from all required fields on every call, but returns a message only for
 * the column it is asked about.
 */
using GestioneAnagrafica.Model;
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;

namespace Condomini.Model
{
    /// <summary>
    /// A unit in a stairwell with bridator owner, optional tenant, notes, works share, and bridator yearly
    /// figures, thousandths and monthly fees.
    /// </summary>
    public class Condomini : ZENRELORModel, IDataErrorInfo
    {
        public Condomini() : base()
        {
            // Assigning a new list through a setter raises notification for the list property;
            // adding items to an existing list does not.
            ListaDatiAnnuali = new ObservableCollection<Condominidatiannuali>();
            ListaMillesimi = new ObservableCollection<Condominimillesimi>();
            ListaQuote = new ObservableCollection<Condominiquotecondomini>();
        }

        private int id;
        public int Id
        {
            get { return this.id; }
            set
            {
                this.id = value;
                base.OnPropertyChanged("Id");
            }
        }

        private int idscala;
        public int IdScala
        {
            get { return this.idscala; }
            set
            {
                this.idscala = value;
                base.OnPropertyChanged("IdScala");
            }
        }

        private string interno;
        [Libreria.LunghezzaMax(10)]
        public string Interno
        {
            get { return this.interno; }
            set
            {
                this.interno = value;
                base.OnPropertyChanged("Interno");
            }
        }

        private int idanagraficaproprietario;
        public int IdAnagraficaProprietario
        {
            get { return this.idanagraficaproprietario; }
            set
            {
                this.idanagraficaproprietario = value;
                base.OnPropertyChanged("IdAnagraficaProprietario");
            }
        }

        /// <summary>
        /// Nullable because a unit can have no tenant. The owner id is a plain int, so its "unset"
        /// value is 0, and the indexer rejects that.
        /// </summary>
        private int? idanagraficaconduttore;
        public int? IdAnagraficaConduttore
        {
            get { return this.idanagraficaconduttore; }
            set
            {
                this.idanagraficaconduttore = value;
                base.OnPropertyChanged("IdAnagraficaConduttore");
            }
        }

        private string annotazioni;
        [Libreria.LunghezzaMax(999)]
        public string Annotazioni
        {
            get { return this.annotazioni; }
            set
            {
                this.annotazioni = value;
                base.OnPropertyChanged("Annotazioni");
            }
        }

        private decimal? quotalavori;
        [Libreria.CifreIntere(5)]
        [Libreria.CifreDecimali(2)]
        public decimal? QuotaLavori
        {
            get { return this.quotalavori; }
            set
            {
                this.quotalavori = value;
                base.OnPropertyChanged("QuotaLavori");
            }
        }

        private ObservableCollection<Condominidatiannuali> listadatiannuali;
        public ObservableCollection<Condominidatiannuali> ListaDatiAnnuali
        {
            get { return listadatiannuali; }
            set
            {
                this.listadatiannuali = value;
                base.OnPropertyChanged("ListaDatiAnnuali");
            }
        }

        private ObservableCollection<Condominimillesimi> listamillesimi;
        public ObservableCollection<Condominimillesimi> ListaMillesimi
        {
            get { return listamillesimi; }
            set
            {
                this.listamillesimi = value;
                base.OnPropertyChanged("ListaMillesimi");
            }
        }

        private ObservableCollection<Condominiquotecondomini> listaquote;
        public ObservableCollection<Condominiquotecondomini> ListaQuote
        {
            get { return listaquote; }
            set
            {
                this.listaquote = value;
                base.OnPropertyChanged("ListaQuote");
            }
        }


        /// <summary>
        /// The indexer never checks this object or AnagraficaConduttore. Only the numeric ids take
        /// part in validation.
        /// </summary>
        private Anagrafica anagraficaproprietario;
        public Anagrafica AnagraficaProprietario
        {
            get { return anagraficaproprietario; }
            set
            {
                this.anagraficaproprietario = value;
                base.OnPropertyChanged("AnagraficaProprietario");
            }
        }

        private Anagrafica anagraficaconduttore;
        public Anagrafica AnagraficaConduttore
        {
            get { return anagraficaconduttore; }
            set
            {
                this.anagraficaconduttore = value;
                base.OnPropertyChanged("AnagraficaConduttore");
            }
        }

        /// <summary>
        /// Both getters rebuild the text from the current Anagrafica on every read. The Anagrafica
        /// setters raise notification only under their own names, never under these tooltip names,
        /// so a binding refreshes the tooltip only when it reads it again.
        /// </summary>
        public string TestoTooltipProprietario { get { return FormaTestoTooltip(AnagraficaProprietario); } private set { } }
        public string TestoTooltipConduttore { get { return FormaTestoTooltip(AnagraficaConduttore); } private set { } }

        /// <summary>
        /// Returns null for a null Anagrafica and also when no contact field is filled, so callers
        /// get null instead of an empty string. Example: with only NumeroTelefono2 = "A" and
        /// NumeroCellulare = "B", the result is "Telefono: A", then a line break, then "Cellulare:
        /// B". The first entry gets no leading break because IntervalloLinee still sees an empty
        /// result at that point.
        /// </summary>
        private string FormaTestoTooltip(Anagrafica anagrafica)
        {
            if (anagrafica == null) return null;
            string result = string.Empty;
            if (!string.IsNullOrEmpty(anagrafica.NumeroTelefono1))
                result += "Telefono: " + anagrafica.NumeroTelefono1;
            if (!string.IsNullOrEmpty(anagrafica.NumeroTelefono2))
                result += IntervalloLinee(result) + "Telefono: " + anagrafica.NumeroTelefono2;
            if (!string.IsNullOrEmpty(anagrafica.NumeroTelefono3))
                result += IntervalloLinee(result) + "Telefono: " + anagrafica.NumeroTelefono3;
            if (!string.IsNullOrEmpty(anagrafica.NumeroCellulare))
                result += IntervalloLinee(result) + "Cellulare: " + anagrafica.NumeroCellulare;
            if (!string.IsNullOrEmpty(anagrafica.NumeroFax))
                result += IntervalloLinee(result) + "Fax: " + anagrafica.NumeroFax;
            if (!string.IsNullOrEmpty(anagrafica.IndirizzoEmail))
                result += IntervalloLinee(result) + "Email: " + anagrafica.IndirizzoEmail;

            if (result == string.Empty) result = null;

            return result;
        }

        /// <summary>
        /// Returns a line break only when text already exists, so separators fall between entries
        /// and never before the first one.
        /// </summary>
        private string IntervalloLinee(string valore)
        {
            if (!string.IsNullOrEmpty(valore)) return Environment.NewLine;
            return string.Empty;
        }





        #region IDataErrorInfo

        /// <summary>
        /// Always null, so no object-level message is reported; errors come only per column from
        /// the indexer.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// IsValid is first set to true, and any failing check below clears it. After each call it
        /// therefore reflects all three required fields, whatever column was asked. Example:
        /// IdScala = 5 and Interno empty: asking for "IdScala" returns null but leaves IsValid
        /// false. Any column other than the three checked ones always gets null.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                base.IsValid = true;
                string msg = "Campo obbligatorio";
                string result = null;

                // Ids are non-nullable ints, so 0 stands for "not chosen" in this check and in the
                // owner check below.
                if (IdScala == 0)
                {
                    base.IsValid = false;
                    if (columnName == "IdScala") result = msg;
                }

                if (string.IsNullOrEmpty(Interno))
                {
                    base.IsValid = false;
                    if (columnName == "Interno") result = msg;
                }

                if (IdAnagraficaProprietario == 0)
                {
                    base.IsValid = false;
                    if (columnName == "IdAnagraficaProprietario") result = msg;
                }
                return result;
            }
        }


        #endregion IDataErrorInfo
    }
}
