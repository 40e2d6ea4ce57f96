/*
 * Models a template header whose setters store the value and pass the property name to
 * OnPropertyChanged, so bound views can refresh. It also holds two child collections, one for VAT
 * code rows and one for account rows. Validation through the indexer requires Codice and
 * Descrizione, and it records the outcome in the inherited IsValid.
 */
using Libreria;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Runtime.CompilerServices;

namespace Modellicontabili.Model
{
    /// <summary>
    /// Accounting entry template: header fields plus bridator VAT codes and account rows, validated
    /// through IDataErrorInfo.
    /// </summary>
    public class Modellicontabili : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        private string codice;
        [LunghezzaMax(10)]
        public string Codice
        {
            get => codice;
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        private string descrizione;
        [LunghezzaMax(50)]
        public string Descrizione
        {
            get => descrizione;
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        private string tipomodello;
        [LunghezzaMax(10)]
        public string TipoModello
        {
            get => tipomodello;
            set
            {
                tipomodello = value;
                OnPropertyChanged("TipoModello");
            }
        }

        private string registroiva;
        [LunghezzaMax(1)]
        public string RegistroIVA
        {
            get => registroiva;
            set
            {
                registroiva = value;
                OnPropertyChanged("RegistroIVA");
            }
        }

        private string aggiornamentopco;
        [LunghezzaMax(1)]
        public string AggiornamentoPco
        {
            get => aggiornamentopco;
            set
            {
                aggiornamentopco = value;
                OnPropertyChanged("AggiornamentoPco");
            }
        }

        private string aggiornamentoiva;
        [LunghezzaMax(1)]
        public string AggiornamentoIva
        {
            get => aggiornamentoiva;
            set
            {
                aggiornamentoiva = value;
                OnPropertyChanged("AggiornamentoIva");
            }
        }

        /// <summary>
        /// A new template starts with TipoModello "ML" and AggiornamentoPco "+"; the other header
        /// fields stay null until they are set.
        /// </summary>
        public Modellicontabili()
        {
            TipoModello = "ML";
            AggiornamentoPco = "+";
        }

        //Gestione errori dei dati
        public string Error => null;
        /// <summary>
        /// Each lookup resets IsValid and rechecks both required fields, but it returns a message
        /// only for the column asked about. For example, with Codice empty and Descrizione
        /// "Vendite", this["Descrizione"] returns null yet leaves IsValid false.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string errore = "Campo obbligatorio";
                string risultato = null;
                if (string.IsNullOrEmpty(Codice))
                {
                    IsValid = false;
                    if (columnName == "Codice") risultato = errore;
                }
                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione") risultato = errore;
                }
                return risultato;
            }
        }

        /// <summary>
        /// This is null on a newly constructed template; the provider's LeggiModello assigns it
        /// when a template is loaded by id.
        /// </summary>
        private ObservableCollection<Modellicontabiliiva> listaiva;
        public ObservableCollection<Modellicontabiliiva> ListaIva
        {
            get => listaiva;
            set
            {
                listaiva = value;
                OnPropertyChanged("ListaIva");
            }
        }

        private ObservableCollection<Modellicontabiliconti> listaconti;
        public ObservableCollection<Modellicontabiliconti> ListaConti
        {
            get => listaconti;
            set
            {
                listaconti = value;
                OnPropertyChanged("ListaConti");
            }
        }

    }


}
