/*
 * Holds one activity of a company for the tabulation screens. Every setter stores the value and
 * then raises a change notification under the property's name. The view model filters activities
 * by IdAziende and prints Codice, Descrizione and DataFineAttivita.
 */
using Libreria;
using System;

namespace Tabulato.Model
{
    public class Aziendeattivita : ZENRELORModel
    {
        private int id;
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
        /// Matched against a company's Id when activities are listed or printed, so an activity
        /// appears only under the company with that Id.
        /// </summary>
        private short idaziende;
        public short IdAziende
        {
            get { return idaziende; }
            set
            {
                idaziende = value;
                OnPropertyChanged("IdAziende");
            }
        }

        private Byte codice;
        public Byte Codice
        {
            get { return codice; }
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
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        private DateTime? datainizioattivita;
        public DateTime? DataInizioAttivita
        {
            get { return datainizioattivita; }
            set
            {
                datainizioattivita = value;
                OnPropertyChanged("DataInizioAttivita");
            }
        }

        /// <summary>
        /// Null means the activity has no end date and is never dropped by the print date filter; a
        /// date earlier than AllaData drops it.
        /// </summary>
        private DateTime? datafineattivita;

        public DateTime? DataFineAttivita
        {
            get { return datafineattivita; }
            set
            {
                datafineattivita = value;
                OnPropertyChanged("DataFineAttivita");
            }
        }
    }
}
