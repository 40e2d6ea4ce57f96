/*
 * View model holding the event type list and the item being edited, and running both edit flows
 * through a WPFTipoEvento dialog. The list is loaded in the constructor and reloaded from the
 * provider after every save or delete, and each reload replaces the collection instead of changing
 * it in place. TipoEventoCorrente is the object the dialog works on: it is set before the dialog
 * opens and reset to null afterwards. ListaUC is a public field that the page fills.
 */
using Libreria.GestioneTabelle;
using MatrimoniTipiEventi.DataAccess;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Windows.Controls;

namespace MatrimoniTipiEventi.VVModel
{
    public class MatrimoniTipiEventiVVM : Libreria.ZENRELORModel
    {
        private ObservableCollection<Tabelle> tipieventi;
        private Tabelle tipoeventocorrente;
        public Stack<UserControl> ListaUC;


        public ObservableCollection<Tabelle> TipiEventi
        {
            get => tipieventi;
            set
            {
                tipieventi = value;
                OnPropertyChanged("TipiEventi");
            }
        }

        public Tabelle TipoEventoCorrente
        {
            get => tipoeventocorrente;
            set
            {
                tipoeventocorrente = value;
                OnPropertyChanged("TipoEventoCorrente");
            }
        }

        private MatrimoniTipiEventiProvider provider;
        public MatrimoniTipiEventiVVM(MatrimoniTipiEventiProvider provider)
        {
            this.provider = provider;
            TipiEventi=provider.GetTipiEventi();
        }

        internal void NuovoTipo()
        {
            // A new Tabelle keeps bridator default Id, so AggiornaEvento finds no matching row and
            // inserts one.
            TipoEventoCorrente = new Tabelle();
            WPFTipoEvento w = new WPFTipoEvento(this);
            var esito = w.ShowDialog();
            // Only a true result saves. A null result from cancelling or closing the window drops
            // the new object.
            if (esito == true)
            {
                provider.AggiornaEvento(TipoEventoCorrente);
                TipiEventi = provider.GetTipiEventi();
            }
            TipoEventoCorrente = null;

        }

        /// <summary>
        /// The dialog's three results map to saving (true), deleting (false) and leaving the item
        /// as it is (null, which closing the window also returns).
        /// </summary>
        internal void ModificaEvento()
        {
            
            WPFTipoEvento w = new WPFTipoEvento(this);
            bool? esito = w.ShowDialog();
            if (esito == true)
            {
                provider.AggiornaEvento(TipoEventoCorrente);
                TipiEventi = provider.GetTipiEventi();
            }
            else if (esito == false)
            {
                provider.CancellaEvento(TipoEventoCorrente);
                TipiEventi = provider.GetTipiEventi();
            }
            TipoEventoCorrente = null;

        }
    }
}
