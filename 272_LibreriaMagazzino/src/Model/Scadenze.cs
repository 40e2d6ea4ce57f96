/*
 * Bindable record with no validation: each setter stores its backing field and calls
 * OnPropertyChanged with its own property name, and no setter notifies any other property.
 * Effetti.ListaScadenze holds instances of this class. Amounts, dates and some ids are
 * non-nullable and read 0 or DateTime.MinValue until set, while the optional links are nullable.
 */
using System;

namespace LibreriaMagazzino.Model
{
    /// <summary>
    /// Does not implement IDataErrorInfo, so bindings get no per-field error messages from it.
    /// </summary>
    public class Scadenze : Libreria.ZENRELORModel
    {

        private int idscadenza;
        /// <summary>
        /// IdIncpag, IdPriman and IdEffetto are nullable, so an unset link is null; IdScadenza and
        /// IdClifor are plain ints that read 0.
        /// </summary>
        private int? idincpag;
        private int? idpriman;
        private int? ideffetto;
        private int idclifor;
        private string tipoclifor;
        /// <summary>
        /// Both dates are non-nullable; an unassigned date reads DateTime.MinValue rather than
        /// null.
        /// </summary>
        private DateTime datascadenza;
        private DateTime datadocumento;
        private string numerodocumento;
        private string descrizione;
        /// <summary>
        /// ImportoScadenza, Residuo, Importo and Abbuono are stored independently; none is computed
        /// from the others here, so setting one leaves the rest unchanged.
        /// </summary>
        private decimal importoscadenza;
        private decimal residuo;
        private decimal importo;
        private decimal abbuono;
        /// <summary>
        /// Nullable bool with three states: null until assigned, then true or false.
        /// </summary>
        private bool? swinsoluta;

        #region Proprietà

        public int IdScadenza
        {
            get { return idscadenza; }
            set
            {
                idscadenza = value;
                OnPropertyChanged("IdScadenza");
            }
        }

        public int? IdIncpag
        {
            get { return idincpag; }
            set
            {
                idincpag = value;
                OnPropertyChanged("IdIncpag");
            }
        }

        public int? IdPriman
        {
            get { return idpriman; }
            set
            {
                idpriman = value;
                OnPropertyChanged("IdPriman");
            }
        }

        public int? IdEffetto
        {
            get { return ideffetto; }
            set
            {
                ideffetto = value;
                OnPropertyChanged("IdEffetto");
            }
        }

        public int IdClifor
        {
            get { return idclifor; }
            set
            {
                idclifor = value;
                OnPropertyChanged("IdClifor");
            }
        }

        public string TipoClifor
        {
            get { return tipoclifor; }
            set
            {
                tipoclifor = value;
                OnPropertyChanged("TipoClifor");
            }
        }

        public DateTime DataScadenza
        {
            get { return datascadenza; }
            set
            {
                datascadenza = value;
                OnPropertyChanged("DataScadenza");
            }
        }

        public DateTime DataDocumento
        {
            get {   return datadocumento;   }
            set {   
                    datadocumento = value;
                    OnPropertyChanged("DataDocumento");
                }

        }

        public string NumeroDocumento
        {
            get { return numerodocumento; }
            set
            {
                numerodocumento = value;
                OnPropertyChanged("NumeroDocumento");
            }
        }

        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        /// <summary>
        /// Non-nullable decimal that reads 0 until set.
        /// </summary>
        public decimal ImportoScadenza
        {
            get { return importoscadenza; }
            set
            {
                importoscadenza = value;
                OnPropertyChanged("ImportoScadenza");
            }
        }

        public decimal Residuo
        {
            get { return residuo; }
            set
            {
                residuo = value;
                OnPropertyChanged("Residuo");
            }
        }

        public decimal Importo
        {
            get { return importo; }
            set
            {
                importo = value;
                OnPropertyChanged("Importo");
            }
        }

        public decimal Abbuono
        {
            get { return abbuono; }
            set
            {
                abbuono = value;
                OnPropertyChanged("Abbuono");
            }
        }

        /// <summary>
        /// The property name starts in lowercase and the notification uses the same spelling, so
        /// bindings must match "swInsoluta" exactly.
        /// </summary>
        public bool? swInsoluta
        {
            get { return swinsoluta; }
            set
            {
                swinsoluta = value;
                OnPropertyChanged("swInsoluta");
            }
        }

        #endregion
    }

}
