/*
 * Groups the inputs for a send operation. These are two date ranges (an overall one and an update
 * one), the selectable Tipologierisorse, Ctrhotel and Servizi lists, a single Ctrhotel chosen for
 * availability, the Tariffe and Disponibilita rows, one selected type and one selected service,
 * and five decimal values. Each setter raises a change notification named after its property, so
 * the object can drive a form. No constructor is declared, so every collection and reference
 * starts null, every date starts at DateTime.MinValue, and every decimal starts at 0.
 */
using Libreria;
using System;
using System.Collections.ObjectModel;

namespace ChannelManager.Model
{
    [Serializable]
    public class Parametriinvio : ZENRELORModel
    {
        private DateTime datainizio;
        private DateTime datafine;
        private ObservableCollection<Tipologierisorse> listatipologie;
        private ObservableCollection<Ctrhotel> listalistini;
        private ObservableCollection<Servizi> listaarrangiamenti;
        private Ctrhotel listinodisponibilita;
        /// <summary>
        /// Kept separate from DataInizio/DataFine; nothing in this class checks that either start
        /// date precedes its end date.
        /// </summary>
        private DateTime datainizioaggiornamento;
        private DateTime datafineaggiornamento;
        private ObservableCollection<Tariffe> listaprezzi;
        private Tipologierisorse tipologia;
        private Servizi arrangiamento;
        /// <summary>
        /// Five independent plain decimals; because they default to 0, an unset value cannot be
        /// told apart from an entered zero.
        /// </summary>
        private decimal valore;
        private decimal valore2;
        private decimal valore3;
        private decimal valore4;
        private decimal valore5;
        /// <summary>
        /// Replacing the collection notifies "ListaDisponibilita", but editing a row inside it only
        /// raises that row's own notifications.
        /// </summary>
        private ObservableCollection<Disponibilita> listadisponibilita;

        public DateTime DataInizio { get => datainizio; set { datainizio = value; OnPropertyChanged("DataInizio"); } }
        public DateTime DataFine { get => datafine; set { datafine = value; OnPropertyChanged("DataFine"); } }
        public ObservableCollection<Tipologierisorse> ListaTipologie { get => listatipologie; set { listatipologie = value; OnPropertyChanged("ListaTipologie"); } }
        public ObservableCollection<Ctrhotel> ListaListini { get => listalistini; set { listalistini = value; OnPropertyChanged("ListaListini"); } }
        public ObservableCollection<Servizi> ListaArrangiamenti { get => listaarrangiamenti; set { listaarrangiamenti = value; OnPropertyChanged("ListaArrangiamenti"); } }
        public Ctrhotel ListinoDisponibilita { get => listinodisponibilita; set { listinodisponibilita = value; OnPropertyChanged("ListinoDisponibilita"); } }
        public DateTime DataInizioAggiornamento { get => datainizioaggiornamento; set { datainizioaggiornamento = value; OnPropertyChanged("DataInizioAggiornamento"); } }
        public DateTime DataFineAggiornamento { get => datafineaggiornamento; set { datafineaggiornamento = value; OnPropertyChanged("DataFineAggiornamento"); } }
        public ObservableCollection<Tariffe> ListaPrezzi { get => listaprezzi; set { listaprezzi = value; OnPropertyChanged("ListaPrezzi"); } }
        public Tipologierisorse Tipologia { get => tipologia; set { tipologia = value; OnPropertyChanged("Tipologia"); } }
        public Servizi Arrangiamento { get => arrangiamento; set { arrangiamento = value; OnPropertyChanged("Arrangiamento"); } }
        public decimal Valore { get => valore; set { valore = value; OnPropertyChanged("Valore"); } }
        public decimal Valore2 { get => valore2; set { valore2 = value; OnPropertyChanged("Valore2"); } }
        public decimal Valore3 { get => valore3; set { valore3 = value; OnPropertyChanged("Valore3"); } }
        public decimal Valore4 { get => valore4; set { valore4 = value; OnPropertyChanged("Valore4"); } }
        public decimal Valore5 { get => valore5; set { valore5 = value; OnPropertyChanged("Valore5"); } }
        public ObservableCollection<Disponibilita> ListaDisponibilita { get => listadisponibilita; set { listadisponibilita = value; OnPropertyChanged("ListaDisponibilita"); } }
    }
}
