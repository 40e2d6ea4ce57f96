/*
 * Bindable detail row of a grouping, linked by IdRaggruppamento, with a one-character
 * tipoDettaglio and two optional targets, IdArticolo and IdGruppoMerceologico. Each setter calls
 * OnPropertyChanged with the property name. The IDataErrorInfo indexer requires IdRaggruppamento
 * and tipoDettaglio and sets the inherited IsValid for the whole row.
 */
using System.ComponentModel;
using Libreria;

namespace Venditabanco.Model
{
    public class Raggruppamentoarticolidettaglio : ZENRELORModel, IDataErrorInfo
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

        int idraggruppamento;
        public int IdRaggruppamento
        {
            get { return idraggruppamento; }
            set
            {
                idraggruppamento = value;
                OnPropertyChanged("IdRaggruppamento");
            }
        }

        /// <summary>
        /// The property name starts lowercase, and both the notification string and the indexer's
        /// column check use "tipoDettaglio", so a rename must update all three together.
        /// </summary>
        string tipodettaglio;
        [LunghezzaMax(1)]
        public string tipoDettaglio
        {
            get { return tipodettaglio; }
            set
            {
                tipodettaglio = value;
                OnPropertyChanged("tipoDettaglio");
            }
        }

        /// <summary>
        /// IdArticolo and IdGruppoMerceologico are both nullable and unchecked, so a row with
        /// neither set still validates.
        /// </summary>
        int? idarticolo;
        public int? IdArticolo
        {
            get { return idarticolo; }
            set
            {
                idarticolo = value;
                OnPropertyChanged("IdArticolo");
            }
        }

        int? idgruppomerceologico;
        public int? IdGruppoMerceologico
        {
            get { return idgruppomerceologico; }
            set
            {
                idgruppomerceologico = value;
                OnPropertyChanged("IdGruppoMerceologico");
            }
        }

        public string Error
        {
            get
            {
                return null;
            }
        }
        /// <summary>
        /// An IdRaggruppamento of 0 fails, for example a detail not yet linked to a grouping. Both
        /// checks run whatever columnName is asked, so IsValid can be false while null is returned.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                //Stringa da restituire in caso di errore
                string msgErrore = "Campo obbligatorio";

                //Stringa da restituire in caso di esito corretto
                string ammesso = null;

                if (this.IdRaggruppamento == 0)
                {
                    IsValid = false;
                    if (columnName == "IdRaggruppamento")
                        ammesso = msgErrore;
                }

                if (string.IsNullOrEmpty(this.tipoDettaglio))
                {
                    IsValid = false;
                    if (columnName == "tipoDettaglio")
                        ammesso = msgErrore;
                }

                return ammesso;
            }
        }
    }
}
