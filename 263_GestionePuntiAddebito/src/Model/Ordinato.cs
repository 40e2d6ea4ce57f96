/*
 * Represents one ordered item as a bindable row that keeps its line total current. Changing
 * Quantita, Prezzo or Sconto stores the value, notifies that property and TotalePrezzo, and then
 * raises CalcolaTotaleOrdinato so subscribers hear of each change. The same event fires whenever
 * CalcolaTotaleOrdinatoCommand, created in the constructor, is executed. Servizio holds the
 * ServiziReparti entry that the row refers to.
 */
using Controlli.Command;
using Libreria;
using System.ComponentModel.DataAnnotations;

namespace GestionePuntiAddebito.Model
{
    public class Ordinato : ZENRELORModel
    {
        private ServiziReparti servizio; private int id; private decimal quantita; private decimal prezzo; private decimal sconto; private decimal totaleprezzo;
        private bool swsepara;
        private System.Collections.ObjectModel.ObservableCollection<Addebitiannotazioni> listaaddebitiannotazioni;
        private System.Windows.Visibility visibilityannotazioni;
        private decimal scontoevidenziato; private byte? comandaordine; private bool? swcomandasegue;
        /// <summary>
        /// Raised with this row as sender and EventArgs.Empty, once per change to Quantita, Prezzo
        /// or Sconto and once per execution of the command.
        /// </summary>
        public event EventHandler? CalcolaTotaleOrdinato;
        /// <summary>
        /// Wraps CalcolaTotaleCommand in a DelegateCommand whose second lambda returns true for any
        /// parameter; the first lambda ignores its argument.
        /// </summary>
        public Ordinato()
        {
            CalcolaTotaleOrdinatoCommand = new DelegateCommand(o => CalcolaTotaleCommand(), o => true);
        }
        public DelegateCommand CalcolaTotaleOrdinatoCommand { get; private set; }
        /// <summary>
        /// Returns early when CalcolaTotaleOrdinato has no handlers; otherwise it invokes them
        /// synchronously, inside the setter or command call that triggered it.
        /// </summary>
        private void CalcolaTotaleCommand()
        {
            if (CalcolaTotaleOrdinato == null) return;
            CalcolaTotaleOrdinato(this, EventArgs.Empty);
        }
        public ServiziReparti Servizio
        {
            get { return servizio; }
            set
            {
                servizio = value;
                OnPropertyChanged("Servizio");
            }
        }
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        /// <summary>
        /// Each of these setters notifies TotalePrezzo as well, because that value is computed and
        /// has no setter call of bridator own.
        /// </summary>
        public decimal Quantita
        {
            get { return quantita; }
            set
            {
                quantita = value;
                OnPropertyChanged("Quantita");
                OnPropertyChanged("TotalePrezzo");
                // Runs after the field is stored and the notifications are raised, so a handler
                // that reads TotalePrezzo on this row already gets the product with the new
                // Quantita.
                CalcolaTotaleCommand();
            }
        }
        public decimal Prezzo
        {
            get { return prezzo; }
            set
            {
                prezzo = value;
                OnPropertyChanged("Prezzo");
                OnPropertyChanged("TotalePrezzo");
                CalcolaTotaleCommand();
            }
        }
        public decimal Sconto
        {
            get { return sconto; }
            set
            {
                sconto = value;
                OnPropertyChanged("Sconto");
                OnPropertyChanged("TotalePrezzo");
                CalcolaTotaleCommand();
            }
        }
        /// <summary>
        /// Sconto is subtracted from Prezzo per unit before multiplying, and the total is 0
        /// whenever IsNullOrZero is true for Quantita or Prezzo, whatever Sconto is. Example:
        /// Quantita 3, Prezzo 5.00, Sconto 1.00 give 3 * 4.00 = 12.00. Quantita 2, Prezzo 1, Sconto
        /// 3 give -4, because nothing caps Sconto.
        /// </summary>
        public decimal TotalePrezzo
        {
            get
            {
                totaleprezzo = 0;
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(this.Quantita) && !Libreria.FunzioniNumeriche.IsNullOrZero(this.Prezzo))
                    totaleprezzo = this.Quantita * (this.Prezzo - this.Sconto);
                return totaleprezzo;
            }
            set
            {
                totaleprezzo = value;
                OnPropertyChanged("TotalePrezzo");
            }
        }
        public bool swSepara
        {
            get { return swsepara; }
            set
            {
                swsepara = value;
                OnPropertyChanged("swSepara");
            }
        }
        public System.Collections.ObjectModel.ObservableCollection<Addebitiannotazioni> ListaAddebitiAnnotazioni
        {
            get { return listaaddebitiannotazioni; }
            set
            {
                listaaddebitiannotazioni = value;
                OnPropertyChanged("ListaAddebitiAnnotazioni");
            }
        }
        /// <summary>
        /// Defaults to Visibility.Visible, the enum's zero value, until set; nothing in this class
        /// ties it to whether ListaAddebitiAnnotazioni has items.
        /// </summary>
        public System.Windows.Visibility VisibilityAnnotazioni
        {
            get { return visibilityannotazioni; }
            set
            {
                visibilityannotazioni = value;
                OnPropertyChanged("VisibilityAnnotazioni");
            }
        }
        public decimal ScontoEvidenziato
        {
            get { return scontoevidenziato; }
            set
            {
                scontoevidenziato = value;
                OnPropertyChanged("ScontoEvidenziato");
            }
        }
        public byte? ComandaOrdine
        {
            get { return comandaordine; }
            set
            {
                comandaordine = value;
                OnPropertyChanged("ComandaOrdine");
            }
        }
        public bool? swComandaSegue
        {
            get { return swcomandasegue; }
            set
            {
                swcomandasegue = value;
                OnPropertyChanged("swComandaSegue");
            }
        }
    }
}
