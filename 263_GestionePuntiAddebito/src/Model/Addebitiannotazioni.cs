/*
 * Holds one row linking an IdAddebiti to an optional IdAnnotazioni, with a quantity, an optional
 * value, a description and a one-character type. Every setter raises a property-change
 * notification. Setting Quantita also raises the VerificaQuantita event, and so does executing
 * VerificaQuantitaCommand, so an outside handler can react to the new quantity.
 */
using Libreria;
using System;

namespace GestionePuntiAddebito.Model
{
    public class Addebitiannotazioni : ZENRELORModel
    {
        private Int32 id;
        /// <summary>
        /// Wires the command to the same private helper that the Quantita setter calls. Its
        /// can-execute delegate returns true, so the command is always enabled.
        /// </summary>
        public Addebitiannotazioni()
        {
            VerificaQuantitaCommand = new Controlli.Command.DelegateCommand(o => QuantitaCommand(), o => true);

        }
        public Int32 Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        private Int32 idaddebiti;
        public Int32 IdAddebiti
        {
            get { return idaddebiti; }
            set { idaddebiti = value; OnPropertyChanged("IdAddebiti"); }
        }

        private Int32? idannotazioni;
        public Int32? IdAnnotazioni
        {
            get { return idannotazioni; }
            set { idannotazioni = value; OnPropertyChanged("IdAnnotazioni"); }
        }

        private Decimal quantita;
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public Decimal Quantita
        {
            get { return quantita; }
            set { quantita = value; OnPropertyChanged("Quantita");
                // Runs after OnPropertyChanged, so VerificaQuantita handlers already read the new
                // Quantita. If no handler is attached, nothing happens.
                QuantitaCommand();
            }
        }

        public event EventHandler VerificaQuantita;

        public Controlli.Command.DelegateCommand VerificaQuantitaCommand { get; private set; }

        /// <summary>
        /// Raises VerificaQuantita synchronously, with this instance as sender and EventArgs.Empty
        /// as arguments.
        /// </summary>
        private void QuantitaCommand()
        {
            if (VerificaQuantita == null) return;
            VerificaQuantita(this, EventArgs.Empty);

        }

        private Decimal? valore;
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public Decimal? Valore
        {
            get { return valore; }
            set { valore = value; OnPropertyChanged("Valore"); }
        }

        private String descrizione;
        public String Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        private String tipo;
        [LunghezzaMax(1)]
        public String Tipo
        {
            get { return tipo; }
            set { tipo = value; OnPropertyChanged("Tipo"); }
        }

    }
}
