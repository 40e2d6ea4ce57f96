/*
 * Holds one authorisation event as it is being entered: the company id, the employee, a Tipo table
 * entry, year and month, the period dates, the hours, the allowance amount and the accredit
 * differences. Each value is stored exactly as it is assigned. The class checks no range and does
 * not tie DataInizio or DataFine to Anno and Mese.
 */
using System;
using Libreria;
using Libreria.GestioneTabelle;

namespace AutorizzazioniCIG.Model
{
    /// <summary>
    /// Editable event row bound to the UI; every setter raises OnPropertyChanged with the property
    /// name, so a renamed property must also have bridator string renamed or bindings stop refreshing.
    /// </summary>
    public class AutorizzazionicigNuovoEvento : ZENRELORModel
    {
        private int idaziendeenti;
        public int IdAziendeEnti
        {
            get
            {
                return idaziendeenti;
            }

            // Every setter raises the notification without comparing old and new values, so
            // assigning the same value again still refreshes bound views.
            set
            {
                idaziendeenti = value;
                this.OnPropertyChanged("IdAziendeEnti");
            }
        }

        private Dipendenti dipendente;
        /// <summary>
        /// The notification fires only when the whole Dipendenti reference is replaced. A change
        /// made inside the current Dipendenti object does not raise Dipendente here.
        /// </summary>
        public Dipendenti Dipendente
        {
            get
            {
                return dipendente;
            }

            set
            {
                dipendente = value;
                this.OnPropertyChanged("Dipendente");
            }
        }

        private Tabelle tipo;
        public Tabelle Tipo
        {
            get
            {
                return tipo;
            }

            set
            {
                tipo = value;
                this.OnPropertyChanged("Tipo");
            }
        }

        /// <summary>
        /// Anno is a short and Mese a byte. Nothing limits Mese to 1–12, and a new instance starts
        /// with both at 0.
        /// </summary>
        private short anno;
        public short Anno
        {
            get
            {
                return anno;
            }

            set
            {
                anno = value;
                this.OnPropertyChanged("Anno");
            }
        }

        private byte mese;
        public byte Mese
        {
            get
            {
                return mese;
            }

            set
            {
                mese = value;
                this.OnPropertyChanged("Mese");
            }
        }

        private DateTime datainizio;
        public DateTime DataInizio
        {
            get
            {
                return datainizio;
            }

            set
            {
                datainizio = value;
                this.OnPropertyChanged("DataInizio");
            }
        }

        private DateTime datafine;
        /// <summary>
        /// DataFine holds DateTime.MinValue until it is assigned. Nothing checks that it falls on
        /// or after DataInizio.
        /// </summary>
        public DateTime DataFine
        {
            get
            {
                return datafine;
            }

            set
            {
                datafine = value;
                this.OnPropertyChanged("DataFine");
            }
        }

        private int numeroore;
        public int NumeroOre
        {
            get
            {
                return numeroore;
            }

            set
            {
                numeroore = value;
                this.OnPropertyChanged("NumeroOre");
            }
        }

        private decimal? importoindennita;
        /// <summary>
        /// This is nullable, so null means "not entered" and stays distinct from an amount of 0.
        /// </summary>
        public decimal? ImportoIndennita
        {
            get
            {
                return importoindennita;
            }

            set
            {
                importoindennita = value;
                this.OnPropertyChanged("ImportoIndennita");
            }
        }
        private short? differenzeaccredito;
        /// <summary>
        /// DifferenzeAccredito is a nullable short, so it can be absent and any value must fit the
        /// short range.
        /// </summary>
        public short? DifferenzeAccredito
        {
            get
            {
                return differenzeaccredito;
            }

            set
            {
                differenzeaccredito = value;
                this.OnPropertyChanged("DifferenzeAccredito");
            }
        }
        /// <summary>
        /// Only calls the base constructor. Dipendente and Tipo stay null until they are assigned,
        /// so bindings that read their members must cope with null.
        /// </summary>
        public AutorizzazionicigNuovoEvento() : base()
        {

        }
    }
}
