/*
 * Describes one activity tied to a booking, scheduled by a date plus a separate time of day. Every
 * property stores into its private field and then reports its name through the inherited
 * OnPropertyChanged. This happens on every assignment, even when the value is unchanged.
 */
using Libreria;
using System;

namespace Planning.Model
{
    public class Prenotazioniattivita : ZENRELORModel
    {
        private int id;

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }

        /// <summary>
        /// Not nullable, so a new activity holds 0 until this is assigned.
        /// </summary>
        private int idprenotazione;

        public int IdPrenotazione
        {
            get { return idprenotazione; }
            set
            {
                idprenotazione = value;
                OnPropertyChanged(nameof(IdPrenotazione));
            }
        }

        /// <summary>
        /// Nullable, like IdPrenotazioniComponenti below, so an activity may be linked to a booked
        /// resource, a booked component, both or neither.
        /// </summary>
        private int? idprenotazionirisorse;

        public int? IdPrenotazioniRisorse
        {
            get { return idprenotazionirisorse; }
            set
            {
                idprenotazionirisorse = value;
                OnPropertyChanged(nameof(IdPrenotazioniRisorse));
            }
        }

        private int? idprenotazionicomponenti;

        public int? IdPrenotazioniComponenti
        {
            get { return idprenotazionicomponenti; }
            set
            {
                idprenotazionicomponenti = value;
                OnPropertyChanged(nameof(IdPrenotazioniComponenti));
            }
        }

        private DateTime data;

        public DateTime Data
        {
            get { return data; }
            set
            {
                data = value;
                OnPropertyChanged(nameof(Data));
            }
        }

        /// <summary>
        /// The time of day is kept apart from Data. Combining them into one moment, for example
        /// Data.Date + Ora, is left to the caller.
        /// </summary>
        private TimeSpan ora;

        public TimeSpan Ora
        {
            get { return ora; }
            set
            {
                ora = value;
                OnPropertyChanged(nameof(Ora));

            }
        }

        private string? descrizione;

        public string? Descrizione
        {
            get { return descrizione; }
            set {
                descrizione = value;
                OnPropertyChanged(nameof(Descrizione));
            }
        }

    }
}
