/*
 * Models one line of a grouping: its parent id, a one-character type and either an article id or a
 * merchandise-group id, plus producer, article and description text. Setters raise
 * OnPropertyChanged, and the indexer sets IsValid. The view model adds the check that the id
 * matching the type is filled in and the check against repeated articles.
 */
using Libreria;
using System.ComponentModel;

namespace RaggruppamentoArticoli.Model
{
    public class Raggruppamentoarticolidettaglio : ZENRELORModel, IDataErrorInfo
    {
        #region Colonne tabella
        int id;
        /// <summary>
        /// 0 means no parent grouping, and the indexer treats it as missing; AggiungiDt sets it
        /// from ItemCorrente.Id.
        /// </summary>
        int idraggruppamento;
        string tipodettaglio;
        int? idarticolo;
        int? idgruppomerceologico;
        string produttore;
        string articolo;
        string descrizione;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        public int IdRaggruppamento
        {
            get { return idraggruppamento; }
            set { idraggruppamento = value; OnPropertyChanged("IdRaggruppamento"); }
        }
        /// <summary>
        /// Holds "A" or "G" as written by the view model from TipoRaggruppamento; the attribute
        /// gives a maximum length of 1.
        /// </summary>
        [LunghezzaMax(1)]
        public string tipoDettaglio
        {
            get { return tipodettaglio; }
            set {
                tipodettaglio = value;
                OnPropertyChanged("tipoDettaglio");
            }
        }
        public int? IdArticolo
        {
            get { return idarticolo; }
            set {
                idarticolo = value;
                OnPropertyChanged("IdArticolo");
            }
        }
        public int? IdGruppoMerceologico
        {
            get { return idgruppomerceologico; }
            set {
                idgruppomerceologico = value;
                OnPropertyChanged("IdGruppoMerceologico");
            }
        }
        #endregion
        #region Non in tabella

        public string Error { get { return null; } }
        /// <summary>
        /// The line is invalid without a parent grouping id or a type; each message is returned
        /// only for bridator own column, while IsValid reflects both checks.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Both checks run on every call whatever the column. For example, asking for
                // "IdRaggruppamento" with a parent of 4 and an empty type returns null, yet
                // IsValid is left false.
                IsValid = true;

                string errore = "Campo obbligatorio";
                string risp = null;

                if (IdRaggruppamento == 0) { IsValid = false; if (columnName == "IdRaggruppamento") { risp = errore; } }
                if (string.IsNullOrEmpty(tipoDettaglio)) { IsValid = false; if (columnName == "tipoDettaglio") { risp = errore; } }


                return risp;
            }
        }
        /// <summary>
        /// Producer text of the line, declared with the other fields but placed in the region
        /// outside the table columns, like Articolo and Descrizione.
        /// </summary>
        public string Produttore
        {
            get { return produttore; }
            set {
                produttore = value;
                OnPropertyChanged("Produttore");
            }
        }
        public string Articolo
        {
            get { return articolo; }
            set {
                articolo = value;
                OnPropertyChanged("Articolo");
            }
        }
        public string Descrizione
        {
            get { return descrizione; }
            set {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }
        #endregion
    }
}
