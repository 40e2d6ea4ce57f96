/*
 * Holds one depreciation voice with a code, description, optional reduction flag, optional link to
 * a mapping row and a collection of coefficient rows, and each setter raises a change notification
 * through the inherited OnPropertyChanged. The IDataErrorInfo indexer requires Codice and
 * Descrizione and refreshes the inherited IsValid flag on every call, without looking at the
 * coefficient list.
 */
using Libreria;
using System.Collections.ObjectModel;
using System.ComponentModel;

namespace VociAmmortamento.Model
{
    /// <summary>
    /// Model che rappresenta i dati della tabella Cespiti voci
    /// </summary>

    public class Cespitivoci : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private string codice;
        private string descrizione;
        /// <summary>
        /// This is a nullable bool, so the flag can be true, false or unset, and the indexer never
        /// requires it.
        /// </summary>
        private bool? riduzione502008;
        private int? idcespitiraccordi;
        /// <summary>
        /// The field starts null and nothing in this class creates the collection, so callers must
        /// assign one before adding items.
        /// </summary>
        private ObservableCollection<Cespiticoefficienti> listacoefficienti;


        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        [LunghezzaMax(10)]
        public string Codice
        {
            get
            {
                return codice;
            }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        [LunghezzaMax(200)]
        public string Descrizione
        {
            get
            {
                return descrizione;
            }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        public bool? Riduzione502008
        {
            get
            {
                return riduzione502008;
            }
            set
            {
                riduzione502008 = value;
                OnPropertyChanged("Riduzione502008");
            }
        }

        /// <summary>
        /// Null is accepted, and no check here confirms that the id exists.
        /// </summary>
        public int? IdCespitiRaccordi
        {
            get
            {
                return idcespitiraccordi;
            }
            set
            {
                idcespitiraccordi = value;
                OnPropertyChanged("IdCespitiRaccordi");
            }
        }

        public string Error
        {
            get
            {
                return null;
            }
        }

        public string this[string columnName]
        {
            get
            {
                IsValid = true;

                string ErroreCampoVuoto = "Campo obbligatorio";

                string risultato = null;

                // As in the other models, a failure clears IsValid even when another column is
                // asked, and only the matching column gets the message.
                if (string.IsNullOrEmpty(Codice))
                {
                    IsValid = false;
                    if (columnName == "Codice")
                        risultato = ErroreCampoVuoto;
                }

                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione")
                        risultato = ErroreCampoVuoto;
                }

                return risultato;
            }

        }


        /// <summary>
        /// The notification fires only when the whole collection is replaced; adding or removing
        /// items is reported by the collection's own events. Adding an item does not set its
        /// IdVoce.
        /// </summary>
        public ObservableCollection<Cespiticoefficienti> ListaCoefficienti
        {
            get
            {
                return listacoefficienti;
            }
            set
            {
                listacoefficienti = value;
                OnPropertyChanged("ListaCoefficienti");
            }
        }

    }

}
