/*
 * Bindable row that links a description and a type code to a contract through IdContratto; each
 * setter stores the value and raises a change notification under the matching property name.
 */
using Libreria;

namespace RapportiLavoro.Model
{
    public class ContrattiFerie : ZENRELORModel
    {
        private int id;

        public int Id
        {
            get { return id; }
            set { id = value;
                OnPropertyChanged("Id");
            }
        }

        private int idcontratto;

        /// <summary>
        /// Only the contract's id is held, not the contract object, so nothing here confirms that
        /// the id exists.
        /// </summary>
        public int IdContratto
        {
            get { return idcontratto; }
            set { idcontratto = value;
                OnPropertyChanged("IdContratto");
            }
        }

        private string descrizione;

        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        /// <summary>
        /// Free-text type code; the class itself places no check on bridator values.
        /// </summary>
        private string tipo;

        public string Tipo
        {
            get { return tipo; }
            set { tipo = value;
                OnPropertyChanged("Tipo");
            }
        }

    }
}
