/*
 * Holds one room row as bindable state: each setter stores its value in the matching private field
 * and then calls OnPropertyChanged with the property's own name, so a view bound to it refreshes
 * after every assignment. Selezionato is the per-row flag a selection list can toggle, and
 * ListaDestinatari nests a collection of Destinatari under the room.
 */
using Libreria;
using System.Collections.ObjectModel;

namespace Conto.Model
{
    /// <summary>
    /// Room row for selection, with bridator guest count and a bindable list of recipients.
    /// </summary>
    public class CamereCasa : ZENRELORModel
    {
        string camera;
        int progressivo;
        string descrizione;
        int pax;
        bool selezionato;
        /// <summary>
        /// Starts as null, so ListaDestinatari must be assigned a collection before anything is
        /// added to it.
        /// </summary>
        ObservableCollection<Destinatari> listadestinatari;

        public string Camera
        {
            get { return camera; }

            set
            {
                camera = value;
                OnPropertyChanged("Camera");
            }
        }

        public int Progressivo
        {
            get { return progressivo; }

            set
            {
                progressivo = value;
                OnPropertyChanged("Progressivo");
            }
        }
        public string Descrizione
        {
            get { return descrizione; }

            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        public int Pax
        {
            get { return pax; }

            set
            {
                pax = value;
                OnPropertyChanged("Pax");
            }
        }

        public bool Selezionato
        {
            get { return selezionato; }

            // The notification is raised on every assignment, even when the new value equals the
            // old one.
            set
            {
                selezionato = value;
                OnPropertyChanged("Selezionato");
            }
        }

        public ObservableCollection<Destinatari> ListaDestinatari
        {
            get { return listadestinatari; }

            // Only replacing the whole collection raises ListaDestinatari here; adding or removing
            // items is reported by the ObservableCollection itself.
            set
            {
                listadestinatari = value;
                OnPropertyChanged("ListaDestinatari");
            }
        }
    }
}
