/*
 * Loads the document-type table through the provider when constructed, wraps it in the default
 * collection view, and filters that view by a case-insensitive description substring whenever the
 * filter text is set. It also exposes a close command that asks the global info to close the page
 * named TipiDocumenti.
 */
using Libreria;
using Libreria.GestioneTabelle;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows.Controls;
using System.Windows.Data;
using TipiDocumenti.DataAccess;

namespace TipiDocumenti.VVModel
{
    public class TipiDocumentiVVM : ZENRELORModel
    {
        public Stack<UserControl> ListaUC;
        string descriztipidocumentifiltro;
        ObservableCollection<Tabelle> ltipidocumenti;
        public ICollectionView LTipiDocumentiView;
        public ObservableCollection<Tabelle> LTipiDocumenti
        {
            get { return ltipidocumenti; }
            set { ltipidocumenti = value; OnPropertyChanged("LTipiEnti"); }
        }

        TipiDocumentiProvider provider;

        public string DescrizTipiDocumentiFiltro
        {
            get { return descriztipidocumentifiltro; }

            set
            {
                descriztipidocumentifiltro = value;

                // Assigning Filter makes the view re-run the predicate over every item, so each
                // new filter text refreshes the displayed rows.
                LTipiDocumentiView.Filter = LTipiDocumentiFiltroDati;
                OnPropertyChanged("DescrizElencoDipendentiFiltro");
            }
        }

        public TipiDocumentiVVM(TipiDocumentiProvider provider)
        {
            this.provider = provider;

            this.ChiudiCommand = new Controlli.Command.DelegateCommand(o => ChiudiPage(), o => true);

            LTipiDocumenti = this.provider.GetTipiDocumenti();
            // The default view is bound to this collection instance, so assigning a new list to
            // LTipiDocumenti later leaves this view on the old one.
            LTipiDocumentiView = CollectionViewSource.GetDefaultView(LTipiDocumenti);
        }
        public Controlli.Command.DelegateCommand ChiudiCommand
        {
            get;
            private set;
        }
        bool LTipiDocumentiFiltroDati(object item)
        {
            var tipidoc = (Tabelle)item;
            // A null filter text hides every row. Both sides are upper-cased, so a filter of "fat"
            // matches "Fattura".
            if (tipidoc == null || DescrizTipiDocumentiFiltro == null) return false;

            return tipidoc.Descrizione.ToUpper().Contains(DescrizTipiDocumentiFiltro.ToUpper());
        }
        void ChiudiPage()
        {
            InfoGlobali.ChiudiPagina("TipiDocumenti");
        }
    }
}
