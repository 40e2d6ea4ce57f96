/*
 * One article row inside a validity period. IdPrezziNettiPeriodo refers to the owning
 * Prezzinettiperiodi, and IdArticolo to the article, whose full record can be attached through
 * Articolo. String codes CodiceTaglia, CodiceColore and CodiceUM sit beside the numeric ids, and
 * ListaScaglioni holds the Prezzinettiscaglioni rows that point back through
 * IdPrezziNettiArticoli. Every setter except swSelezionato calls OnPropertyChanged with its
 * property name. The IDataErrorInfo indexer checks only that an article id is set.
 */
using System.Collections.ObjectModel;
using System.ComponentModel;
using Libreria;

namespace PrezziNetti.Model
{
    public class Prezzinettiarticoli : Libreria.ZENRELORModel, IDataErrorInfo
    {
        private int id;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        private int idprezzinettiperiodo;
        /// <summary>
        /// Refers to Prezzinettiperiodi.Id; the indexer below does not check it.
        /// </summary>
        public int IdPrezziNettiPeriodo
        {
            get { return idprezzinettiperiodo; }
            set
            {
                idprezzinettiperiodo = value;
                OnPropertyChanged("IdPrezziNettiPeriodo");
            }
        }

        private int idarticolo;
        public int IdArticolo
        {
            get { return idarticolo; }
            set
            {
                idarticolo = value;
                OnPropertyChanged("IdArticolo");
            }
        }

        private int? idraggruppamentotaglie;
        public int? IdRaggruppamentoTaglie
        {
            get { return idraggruppamentotaglie; }
            set
            {
                idraggruppamentotaglie = value;
                OnPropertyChanged("IdRaggruppamentoTaglie");
            }
        }

        private int? idcolore;
        public int? IdColore
        {
            get { return idcolore; }
            set
            {
                idcolore = value;
                OnPropertyChanged("IdColore");
            }
        }

        private decimal? tcsovraprezzo;
        [CifreIntere(7), CifreDecimali(5)]
        public decimal? tcSovraprezzo
        {
            get { return tcsovraprezzo; }
            set
            {
                tcsovraprezzo = value;
                OnPropertyChanged("tcSovraprezzo");
            }
        }

        private int? tctagliasovrapprezzo;
        public int? tcTagliaSovrapprezzo
        {
            get { return tctagliasovrapprezzo; }
            set
            {
                tctagliasovrapprezzo = value;
                OnPropertyChanged("tcTagliaSovrapprezzo");
            }
        }

        private int? idunitamisura;
        public int? IdUnitaMisura
        {
            get { return idunitamisura; }
            set
            {
                idunitamisura = value;
                OnPropertyChanged("IdUnitaMisura");
            }
        }

        /// <summary>
        /// Always null, so only the per-column indexer reports problems.
        /// </summary>
        public string Error { get { return null; } }
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string msgCampoObbligatorio = "Campo obbligatorio";

                string result = null;

                // IdArticolo is an int and starts at 0, so a row with no article chosen fails.
                // While it is 0, every call sets IsValid to false, whichever column is asked
                // about, but the message is returned only when the column is IdArticolo.
                if (this.IdArticolo == 0)
                {
                    IsValid = false;
                    { if (columnName == "IdArticolo") { result = msgCampoObbligatorio; } }
                }

                return result;
            }
        }

        private Articoli? articolo;
        /// <summary>
        /// Validation looks only at IdArticolo, so Articolo may stay null, and nothing in this
        /// class keeps the two in step.
        /// </summary>
        public Articoli? Articolo
        {
            get { return articolo; }
            set
            {
                articolo = value;
                OnPropertyChanged("Articolo");
            }
        }

        private string? codicetaglia;
        public string? CodiceTaglia
        {
            get { return codicetaglia; }
            set
            {
                codicetaglia = value;
                OnPropertyChanged("CodiceTaglia");
            }
        }

        private string? codicecolore;
        public string? CodiceColore
        {
            get { return codicecolore; }
            set
            {
                codicecolore = value;
                OnPropertyChanged("CodiceColore");
            }
        }

        /// <summary>
        /// A plain auto-property with no OnPropertyChanged call, so a binding is not told when code
        /// changes it.
        /// </summary>
        public bool swSelezionato { get; set; }

        private ObservableCollection<Prezzinettiscaglioni>? listascaglioni;
        /// <summary>
        /// Null until assigned. Replacing the collection raises a notification, while adding or
        /// removing items raises only CollectionChanged on the collection itself.
        /// </summary>
        public ObservableCollection<Prezzinettiscaglioni>? ListaScaglioni
        {
            get { return listascaglioni; }
            set
            {
                listascaglioni = value;
                OnPropertyChanged("ListaScaglioni");
            }
        }

        private string? codiceum;
        public string? CodiceUM
        {
            get { return codiceum; }
            set
            {
                codiceum = value;
                OnPropertyChanged("CodiceUM");
            }
        }
    }
}
