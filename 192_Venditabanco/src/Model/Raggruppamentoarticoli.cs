/*
 * Bindable grouping record with a description, colour, image string, ordering number, two nullable
 * flags and a collection of Raggruppamentoarticolidettaglio rows. Each setter stores the value and
 * calls OnPropertyChanged with the property name. IDataErrorInfo validation requires only
 * Descrizione. The indexer sets the inherited IsValid and returns "Campo obbligatorio" when
 * Descrizione is null or empty and that column is asked.
 */
using Libreria;
using System.Collections.ObjectModel;
using System.ComponentModel.DataAnnotations.Schema;

using System.ComponentModel;
using System.ComponentModel.DataAnnotations;
using GestioneAnagrafica.Model;

namespace Venditabanco.Model
{
    public class Raggruppamentoarticoli : ZENRELORModel, IDataErrorInfo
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
        /// This is a bool? flag, so null is distinct from false, and callers must choose how to
        /// treat an unset value.
        /// </summary>
        bool? swraggruppamentodefault;
        public bool? swRaggruppamentoDefault
        {
            get { return swraggruppamentodefault; }
            set
            {
                swraggruppamentodefault = value;
                OnPropertyChanged("swRaggruppamentoDefault");
            }
        }

        string colore;
        [LunghezzaMax(20)]
        public string Colore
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

        bool? swraggruppamentotastirapidi;
        public bool? swRaggruppamentoTastiRapidi
        {
            get { return swraggruppamentotastirapidi; }
            set
            {
                swraggruppamentotastirapidi = value;
                OnPropertyChanged("swRaggruppamentoTastiRapidi");
            }
        }

        /// <summary>
        /// Nullable and not validated, so an unset order stays null.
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

        /// <summary>
        /// Always null; there is no object-level error message.
        /// </summary>
        public string Error
        {
            get
            {
                return null;
            }
        }
        /// <summary>
        /// Only Descrizione is checked, so IsValid here depends on that field alone, and asking for
        /// any other column always returns null.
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

                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione")
                        ammesso = msgErrore;
                }
                return ammesso;
            }
        }

        /// <summary>
        /// The setter raises a ListaDettaglio change only when the whole collection is replaced;
        /// adding or removing items notifies through the collection's own CollectionChanged
        /// instead. The collection stays null until assigned, and this indexer does not validate
        /// the detail rows.
        /// </summary>
        ObservableCollection<Raggruppamentoarticolidettaglio> listadettaglio;
        public ObservableCollection<Raggruppamentoarticolidettaglio> ListaDettaglio
        {
            get { return listadettaglio; }
            set
            {
                listadettaglio = value;
                OnPropertyChanged("ListaDettaglio");
            }
        }
    }
}
