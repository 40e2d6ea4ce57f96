using System.Windows;
using System.Windows.Input;

namespace Controlli
{
    /// <summary>
    /// The search combo of the screens: OldComboRicerca with a display member and the add button
    /// handed to the screen. A click on "+" raises AggiungiClickedEvent, a right click raises
    /// ModificaClickedEvent; without handlers "+" creates a new element as OldComboRicerca does.
    /// </summary>
    public class ComboRicerca : OldComboRicerca
    {
        private EventHandler aggiungiClicked;
        private EventHandler modificaClicked;
        private string displaymemberpath;

        public ComboRicerca() : base()
        {
            btnAggiungi.MouseRightButtonUp += btnAggiungi_MouseRightButtonUp;
        }

        /// <summary>
        /// Attaching a handler shows the "+" button.
        /// </summary>
        public event EventHandler AggiungiClickedEvent
        {
            add { aggiungiClicked += value; btnAggiungi.Visibility = Visibility.Visible; }
            remove { aggiungiClicked -= value; }
        }

        public event EventHandler ModificaClickedEvent
        {
            add { modificaClicked += value; btnAggiungi.Visibility = Visibility.Visible; }
            remove { modificaClicked -= value; }
        }

        /// <summary>
        /// Property shown and searched: with no columns given, it becomes the one column of the
        /// list and the search field.
        /// </summary>
        public string DisplayMemberPath
        {
            get { return displaymemberpath; }
            set
            {
                displaymemberpath = value;
                if (string.IsNullOrEmpty(value))
                    return;
                if (Colonne.Count == 0)
                    Colonne.Add(new Colonna { NomeProperty = value, Descrizione = value });
                if (string.IsNullOrEmpty(SearchMemberPath))
                    SearchMemberPath = value;
            }
        }

        public bool IsEditable
        {
            get { return !caselladitesto.IsReadOnly; }
            set { caselladitesto.IsReadOnly = !value; }
        }

        protected override void btnAggiungi_Click(object sender, RoutedEventArgs e)
        {
            if (aggiungiClicked != null)
                aggiungiClicked(this, EventArgs.Empty);
            else
                base.btnAggiungi_Click(sender, e);
        }

        private void btnAggiungi_MouseRightButtonUp(object sender, MouseButtonEventArgs e)
        {
            if (modificaClicked == null)
                return;
            e.Handled = true;
            modificaClicked(this, EventArgs.Empty);
        }

        /// <summary>
        /// Lets go of the list and the selection, so that a closed page leaves no binding on them.
        /// </summary>
        public void Dispose()
        {
            ItemsSource = null;
            SelectedItem = null;
        }
    }
}
