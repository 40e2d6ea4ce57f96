/*
 * Holds one taxonomy item: a code, a type, several level parts, a description, a full code, an
 * optional IdParent and a display order. Setters store their value and notify with the property
 * name. The indexer requires only Tassonomia and Descrizione to be non-empty. IdOld is an
 * auto-property without notification.
 */
using Libreria;
using System.ComponentModel;

namespace BilancioCEE.Model
{
    public class Tassonomiabilanci : ZENRELORModel, IDataErrorInfo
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

        private string tassonomia;
        /// <summary>
        /// The setter stores any length, even though the declared maximum is 10.
        /// </summary>
        [LunghezzaMax(10)]
        public string Tassonomia
        {
            get { return tassonomia; }
            set
            {
                tassonomia = value;
                OnPropertyChanged(nameof(Tassonomia));
            }
        }

        private string tipo;
        [LunghezzaMax(2)]
        public string Tipo
        {
            get { return tipo; }
            set
            {
                tipo = value;
                OnPropertyChanged(nameof(Tipo));
            }
        }

        private string livelloa;
        /// <summary>
        /// The level parts declare small maxima (1, 4, 2 digits, 1, 1), and none of them is checked
        /// by the indexer, so any can be null.
        /// </summary>
        [LunghezzaMax(1)]
        public string LivelloA
        {
            get { return livelloa; }
            set
            {
                livelloa = value;
                OnPropertyChanged(nameof(LivelloA));
            }
        }

        private string livelloi;
        [LunghezzaMax(4)]
        public string LivelloI
        {
            get { return livelloi; }
            set
            {
                livelloi = value;
                OnPropertyChanged(nameof(LivelloI));
            }
        }

        /// <summary>
        /// Because the type is byte?, the value is limited to 0–255 whatever the attribute says.
        /// Assigning a larger int needs an explicit cast, which wraps in an unchecked context:
        /// (byte)300 gives 44.
        /// </summary>
        private byte? livellonum;
        [CifreIntere(2)]
        public byte? LivelloNum
        {
            get { return livellonum; }
            set
            {
                livellonum = value;
                OnPropertyChanged(nameof(LivelloNum));
            }
        }

        private string livellolet;
        [LunghezzaMax(1)]
        public string LivelloLet
        {
            get { return livellolet; }
            set
            {
                livellolet = value;
                OnPropertyChanged(nameof(LivelloLet));
            }
        }

        private string livellorigo;
        [LunghezzaMax(1)]
        public string LivelloRigo
        {
            get { return livellorigo; }
            set
            {
                livellorigo = value;
                OnPropertyChanged(nameof(LivelloRigo));
            }
        }

        private string descrizione;
        [LunghezzaMax(300)]
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged(nameof(Descrizione));
            }
        }

        private string codicecompleto;
        /// <summary>
        /// The class does not derive CodiceCompleto from the level fields, and its setter stores
        /// whatever is assigned.
        /// </summary>
        [LunghezzaMax(21)]
        public string CodiceCompleto
        {
            get { return codicecompleto; }
            set
            {
                codicecompleto = value;
                OnPropertyChanged(nameof(CodiceCompleto));
            }
        }

        /// <summary>
        /// IdParent is optional and is not checked by the indexer.
        /// </summary>
        private int? idparent;
        public int? IdParent
        {
            get { return idparent; }
            set
            {
                idparent = value;
                OnPropertyChanged(nameof(IdParent));
            }
        }

        /// <summary>
        /// Returning null means there is no object-level error message.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // Both checks run on every call. For example, with Tassonomia "A" and Descrizione
                // null, a query for "Tassonomia" returns null while IsValid becomes false.
                IsValid = true;
                string MESSAGE = "Campo obbligatorio";
                string ret = null;

                // Null and "" are missing, while whitespace-only text passes.
                if (string.IsNullOrEmpty(Tassonomia))
                {
                    IsValid = false;
                    if (columnName == "Tassonomia") ret = MESSAGE;
                }
                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione") ret = MESSAGE;
                }
                return ret;
            }
        }

        private int? ordinevisualizzazione;
        public int? OrdineVisualizzazione
        {
            get { return ordinevisualizzazione; }
            set
            {
                ordinevisualizzazione = value;
                OnPropertyChanged(nameof(OrdineVisualizzazione));
            }
        }

        /// <summary>
        /// The flag defaults to false and is not validated.
        /// </summary>
        private bool swanno;
        public bool swAnno
        {
            get { return swanno; }
            set
            {
                swanno = value;
                OnPropertyChanged(nameof(swAnno));
            }
        }

        /// <summary>
        /// IdOld is a plain auto-property: it raises no notification and is not validated.
        /// </summary>
        public int IdOld { get; set; }
    }
}
