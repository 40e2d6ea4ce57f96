/*
 * A bindable export row: each property keeps a private backing field, and its setter stores the
 * value and then raises OnPropertyChanged, inherited from ZENRELORModel, passing the property
 * name. The setters do not compare old and new values, so assigning the same value still raises a
 * notification. The names are passed as string literals, so renaming a property means updating its
 * literal too, or listeners stop matching it. FileMagazzxml collects these rows in its Lista.
 */
using Libreria;

namespace AcquisizioneFrontOffice.Model
{
    public class AddebitiEsporta : ZENRELORModel
    {
        /// <summary>
        /// Nullable, so swStessoDB has three states; code reading it must decide how to treat null.
        /// </summary>
        private bool? swstessodb;
        public bool? swStessoDB
        {
            get { return swstessodb; }
            set
            {
                swstessodb = value;
                OnPropertyChanged("swStessoDB");
            }
        }

        private int codiceattivita;
        public int CodiceAttivita
        {
            get { return codiceattivita; }
            set
            {
                codiceattivita = value;
                OnPropertyChanged("CodiceAttivita");
            }
        }

        private string causalescarico;
        public string CausaleScarico
        {
            get { return causalescarico; }
            set
            {
                causalescarico = value;
                OnPropertyChanged("CausaleScarico");
            }
        }

        private int sezionale;
        /// <summary>
        /// This is an int, while Addebiti.Sezionale is a byte; 10 copies either way, but a value
        /// above 255 cannot be stored back unchanged.
        /// </summary>
        public int Sezionale
        {
            get { return sezionale; }
            set
            {
                sezionale = value;
                OnPropertyChanged("Sezionale");
            }
        }

        private System.DateTime dataerogazione;
        /// <summary>
        /// The DateTime is non-nullable, so an unset row exposes DateTime.MinValue rather than
        /// null.
        /// </summary>
        public System.DateTime DataErogazione
        {
            get { return dataerogazione; }
            set
            {
                dataerogazione = value;
                OnPropertyChanged("DataErogazione");
            }
        }

        private string codicearticolo;
        public string CodiceArticolo
        {
            get { return codicearticolo; }
            set
            {
                codicearticolo = value;
                OnPropertyChanged("CodiceArticolo");
            }
        }

        private string produttore;
        public string Produttore
        {
            get { return produttore; }
            set
            {
                produttore = value;
                OnPropertyChanged("Produttore");
            }
        }

        private string um;
        public string UM
        {
            get { return um; }
            set
            {
                um = value;
                OnPropertyChanged("UM");
            }
        }

        private string codicereparto;
        /// <summary>
        /// Carries the department as a string code, whereas Addebiti identifies it by the int
        /// IdReparto, so filling this row requires a lookup or conversion.
        /// </summary>
        public string CodiceReparto
        {
            get { return codicereparto; }
            set
            {
                codicereparto = value;
                OnPropertyChanged("CodiceReparto");
            }
        }

        private decimal quantita;
        /// <summary>
        /// Quantita, PrezzoUnitario and Sconto are stored independently; no line total is derived
        /// or checked here, so callers must keep them consistent.
        /// </summary>
        public decimal Quantita
        {
            get { return quantita; }
            set
            {
                quantita = value;
                OnPropertyChanged("Quantita");
            }
        }

        private decimal prezzounitario;
        public decimal PrezzoUnitario
        {
            get { return prezzounitario; }
            set
            {
                prezzounitario = value;
                OnPropertyChanged("PrezzoUnitario");
            }
        }

        private decimal sconto;
        public decimal Sconto
        {
            get { return sconto; }
            set
            {
                sconto = value;
                OnPropertyChanged("Sconto");
            }
        }

        private string codiceappaltocommessa;
        public string CodiceAppaltoCommessa
        {
            get { return codiceappaltocommessa; }
            set
            {
                codiceappaltocommessa = value;
                OnPropertyChanged("CodiceAppaltoCommessa");
            }
        }

        private string codicecantiere;
        public string CodiceCantiere
        {
            get { return codicecantiere; }
            set
            {
                codicecantiere = value;
                OnPropertyChanged("CodiceCantiere");
            }
        }

        private string codicecentrocosto;
        public string CodiceCentroCosto
        {
            get { return codicecentrocosto; }
            set
            {
                codicecentrocosto = value;
                OnPropertyChanged("CodiceCentroCosto");
            }
        }

    }
}
