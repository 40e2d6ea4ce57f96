/*
 * Holds one product category record as a bindable model. Each property setter stores its value and
 * then raises a change notification under the property name, so a bound view refreshes. A category
 * can point to a parent through IdParent and holds its colour as a Tabelle object. Validation goes
 * through IDataErrorInfo: the indexer recomputes the inherited IsValid flag from the whole record
 * on every query, and it returns a message only for the column being asked about.
 */
using System.ComponentModel;
using System.ComponentModel.DataAnnotations;
using Libreria;

namespace GruppiMerceologici.Model
{
    /// <summary>
    /// Derives from ZENRELORModel, which supplies the OnPropertyChanged and IsValid members used
    /// below; GruppiMerceologiciAccorpabili extends this class for the merge dialog.
    /// </summary>
    public class GruppiMerceologici: ZENRELORModel, IDataErrorInfo
    {

        int id;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        string descrizione;
        [LunghezzaMax(50)]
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
        /// Null marks a top-level category: CaricaTreeView starts the tree from records whose
        /// IdParent is null and nests the rest under the Id they name.
        /// </summary>
        int? idparent;
        public int? IdParent
        {
            get { return idparent; }
            set
            {
                idparent = value;
                OnPropertyChanged("IdParent");
            }
        }

        int? sottocontovendite;
        public int? SottocontoVendite
        {
            get { return sottocontovendite; }
            set
            {
                sottocontovendite = value;
                OnPropertyChanged("SottocontoVendite");
            }
        }

        int? sottocontoacquisti;
        public int? SottocontoAcquisti
        {
            get { return sottocontoacquisti; }
            set
            {
                sottocontoacquisti = value;
                OnPropertyChanged("SottocontoAcquisti");
            }
        }

        string sigla;
        [LunghezzaMax(5)]
        public string Sigla
        {
            get { return sigla; }
            set
            {
                sigla = value;
                OnPropertyChanged("Sigla");
            }
        }

        bool? swfood;
        public bool? swFood
        {
            get { return swfood; }
            set
            {
                swfood = value;
                OnPropertyChanged("swFood");
            }
        }

        bool? swescludipuntiaddebito;
        public bool? swEscludiPuntiAddebito
        {
            get { return swescludipuntiaddebito; }
            set
            {
                swescludipuntiaddebito = value;
                OnPropertyChanged("swEscludiPuntiAddebito");
            }
        }

        /// <summary>
        /// Stores the Tabelle object itself rather than an id.
        /// </summary>
        Libreria.GestioneTabelle.Tabelle colore;
        public Libreria.GestioneTabelle.Tabelle Colore
        {
            get { return colore; }
            set
            {
                colore = value;
                OnPropertyChanged("Colore");
            }
        }

        string immagine;
        [LunghezzaMax(999)]
        public string Immagine
        {
            get { return immagine; }
            set
            {
                immagine = value;
                OnPropertyChanged("Immagine");
            }
        }

        
        /// <summary>
        /// GruppiMerceologiciVVM checks this before saving: a set value that another category or a
        /// Raggruppamentoarticoli already uses keeps the save command disabled.
        /// </summary>
        int? ordinevenditabanco;
        [CifreIntere(2)]
        public int? OrdineVenditaBanco
        {
            get { return ordinevenditabanco; }
            set
            {
                ordinevenditabanco = value;
                OnPropertyChanged("OrdineVenditaBanco");
            }
        }


        string siancategoria;
        [Libreria.LunghezzaMax(2)]
        public string sianCategoria
        {
            get { return siancategoria; }
            set
            {
                siancategoria = value;
                OnPropertyChanged("sianCategoria");
            }
        }
        int? ordinetablet;
        [CifreIntere(2)]
        public int? OrdineTablet
        {
            get { return ordinetablet; }
            set
            {
                ordinetablet = value;
                OnPropertyChanged("OrdineTablet");
            }
        }



        #region Controlli

        /// <summary>
        /// Always null, so no object-level error is reported; errors show up only per column
        /// through the indexer.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // IsValid is reset on every call and then cleared by any failing rule, so it
                // reflects the whole record whichever column is queried. For example, asking about
                // Sigla while Descrizione is empty returns null yet leaves IsValid false.
                IsValid = true;

                string msgErrore = "Campo obbligatorio";
                string ret = null;

                #region Lista dei controlli
                // Descrizione is the only required field; a null or empty value fails.
                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;

                    if (columnName == "Descrizione")
                        ret = msgErrore;
                }



                #endregion Lista dei controlli

                // Null means the queried column has no error.
                return ret;

            }
        }
        #endregion Controlli





    }
}
