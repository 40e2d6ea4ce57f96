/*
 * Edits the channel-manager identifiers stored on the rows of four lists, which are bound through
 * the shared ChannelManagerVVM set as DataContext, while the buttons hand loading, refresh, rate
 * and availability work to that model. Each double-click handler takes the selected row, asks for
 * a value in an InputBox and writes it straight onto the row object. Whether that value is a
 * numeric id or a string code depends on model.Parametri.Tipo. Tipologierisorse rows can hold up
 * to five values, so that handler appends, replaces or clears slots in a fixed order. The
 * interfacing controls stay locked until a password dialog returns true.
 */
using System.Windows;
using System.Windows.Input;
using Controlli;
using ChannelManager.Model;
using Libreria;
using System.Windows.Controls;
using ChannelManager.VVModel;

namespace ChannelManager
{
    /// <summary>
    /// Logica di interazione per UCChannelManagerConfigurazione.xaml
    /// </summary>
    public partial class UCChannelManagerConfigurazione : UserControl
    {
        /// <summary>
        /// Shared view-model, still null when the parameterless constructor is used; every handler
        /// below dereferences it, so the control must be built with the other constructor.
        /// </summary>
        ChannelManagerVVM model = null;
        public UCChannelManagerConfigurazione()
        {
            InitializeComponent();
        }

        public UCChannelManagerConfigurazione(ChannelManagerVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Returns to the previous screen through the model, which holds the stack of screens.
            model.EsciPageSecondaria();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaConfigurazione();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView1.SelectedItem == null) return;

            Tipologierisorse t = listView1.SelectedItem as Tipologierisorse;

            // Providers other than these four store an integer id; the four listed store a string
            // code, which the else branch handles.
            if (model.Parametri.Tipo != "RateTiger" && model.Parametri.Tipo != "VerticalBooking" && model.Parametri.Tipo != "SiteMinder" && model.Parametri.Tipo != "Sysdat")
            {
                InputBox i = new InputBox("Imposta l'ID", TipoTexbox.Integer, 10);
                i.ShowDialog();
                if (i.DialogResult != true) return;
                // An empty primary id is filled directly, with no question; otherwise a non-zero
                // value adds or replaces, and zero removes.
                if (t.IdChannelManager.IsNullOrZero())
                {
                    t.IdChannelManager = i.ValoreIntero;
                }
                else
                {
                    if (i.ValoreIntero != 0)
                    {
                        // Yes appends into the first empty slot of IdChannelManager1 to 4, and
                        // nothing is stored when all four are set; No overwrites the primary id;
                        // Cancel leaves the row untouched.
                        MessageBoxResult res = System.Windows.MessageBox.Show("Aggiungo il riferimento a quello esistente?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNoCancel, MessageBoxImage.Question, MessageBoxResult.Yes);
                        if (res == MessageBoxResult.Cancel) return;
                        if (res == MessageBoxResult.No)
                            t.IdChannelManager = i.ValoreIntero;
                        else
                        {
                            if (t.IdChannelManager1.IsNullOrZero()) t.IdChannelManager1 = i.ValoreIntero;
                            else if (t.IdChannelManager2.IsNullOrZero()) t.IdChannelManager2 = i.ValoreIntero;
                            else if (t.IdChannelManager3.IsNullOrZero()) t.IdChannelManager3 = i.ValoreIntero;
                            else if (t.IdChannelManager4.IsNullOrZero()) t.IdChannelManager4 = i.ValoreIntero;
                        }
                    }
                    else
                    {
                        // Entering 0 clears the most recently filled slot, scanning from
                        // IdChannelManager4 down to the primary id, so each double-click removes
                        // one slot.
                        if (!t.IdChannelManager4.IsNullOrZero()) t.IdChannelManager4 = null;
                        else if (!t.IdChannelManager3.IsNullOrZero()) t.IdChannelManager3 = null;
                        else if (!t.IdChannelManager2.IsNullOrZero()) t.IdChannelManager2 = null;
                        else if (!t.IdChannelManager1.IsNullOrZero()) t.IdChannelManager1 = null;
                        else if (!t.IdChannelManager.IsNullOrZero()) t.IdChannelManager = null;
                    }
                }

            }
            else
            {
                InputBox i = new InputBox("Imposta l'ID", TipoTexbox.String, 15);
                i.ShowDialog();
                if (i.DialogResult != true) return;
                int indice = 0;
                // Uses reflection to find the first empty slot among CodiceChannelManager,
                // CodiceChannelManager1, 2 and 3; the suffix is the loop index, and index 0 has no
                // suffix.
                for (int a = 0; a < 4; a++)
                {
                    string nomecampochannel = "CodiceChannelManager";
                    if (a > 0) nomecampochannel += a.ToString();
                    string vch = t.GetType().GetProperty(nomecampochannel).GetValue(t) as string;
                    if (string.IsNullOrEmpty(vch))
                    {
                        indice = a;
                        break;
                    }
                }
                
                // An empty primary code takes the entered string directly, with no question.
                if (indice == 0)
                {
                    t.CodiceChannelManager = i.ValoreStringa;
                }
                else
                {
                    if (!string.IsNullOrEmpty(i.ValoreStringa))
                    {
                        MessageBoxResult res = System.Windows.MessageBox.Show("Aggiungo il riferimento a quello esistente?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNoCancel, MessageBoxImage.Question, MessageBoxResult.Yes);
                        if (res == MessageBoxResult.Cancel) return;
                        // Example: primary and 1 filled, 2 empty gives indice 2; Yes writes
                        // CodiceChannelManager2, while No overwrites the last filled slot,
                        // CodiceChannelManager1.
                        if (res == MessageBoxResult.Yes)
                        {
                            string nomecampochannel = "CodiceChannelManager" + indice.ToString();
                            t.GetType().GetProperty(nomecampochannel).SetValue(t, i.ValoreStringa);
                        }
                        else
                        {
                            // With indice 1 the last filled slot is the unsuffixed primary field,
                            // which is why that case is handled separately.
                            string nomecampochannel = "CodiceChannelManager" ;
                            if (indice > 1) nomecampochannel = "CodiceChannelManager" + (indice - 1).ToString();
                            t.GetType().GetProperty(nomecampochannel).SetValue(t, i.ValoreStringa);
                        }
                            
                    }
                    else
                    {
                        // An empty string clears the last filled slot, using the same indice minus
                        // one naming as the No branch.
                        string nomecampochannel = "CodiceChannelManager" ;
                        if (indice > 1) nomecampochannel += (indice - 1).ToString();
                        t.GetType().GetProperty(nomecampochannel).SetValue(t, null);
                    }
                }
                  
            }
            return;

        }

        private void listView2_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView2.SelectedItem == null) return;

            Servizi t = listView2.SelectedItem as Servizi;

            // Services store a numeric id, except under VerticalBooking, which uses a string code;
            // setting one form clears the other, so a row keeps only one.
            if (model.Parametri.Tipo != "VerticalBooking")
            {
                InputBox i = new InputBox("Imposta l'ID", TipoTexbox.Integer, 10);
                i.ShowDialog();
                // Only a null result aborts here, so a dialog closed with false still writes bridator
                // value.
                if (i.DialogResult == null) return;
                t.IdChannelManager = i.ValoreIntero;
                t.CodiceChannelManager = null;

            }
            else
            {
                InputBox i = new InputBox("Imposta l'ID", TipoTexbox.String, 30);
                i.ShowDialog();
                if (i.DialogResult == null) return;
                t.CodiceChannelManager = i.ValoreStringa;
                t.IdChannelManager = null;

            }
               
        }

        private void listView3_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView3.SelectedItem == null) return;

            Ctrhotel t = listView3.SelectedItem as Ctrhotel;

            // Ctrhotel rows always take a numeric id, whatever the provider.
            InputBox i = new InputBox("Imposta l'ID", TipoTexbox.Integer, 10);
            i.ShowDialog();
            if (i.DialogResult == null) return;

            t.IdChannelManager = i.ValoreIntero;

        }

        private void listView4_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView4.SelectedItem == null) return;

            Clifor t = listView4.SelectedItem as Clifor;
            InputBox i = null;

            // SimpleBooking, VerticalBooking and SiteMinder take a free string code; any other
            // provider takes a numeric id.
            switch (model.Parametri.Tipo)
            {
                case "SimpleBooking":
                case "VerticalBooking":                
                case "SiteMinder":
                    i = new InputBox("Imposta il codice", TipoTexbox.String, 30);
                    i.ShowDialog();
                    if (i.DialogResult == null) return;
                    t.CodiceChannelManager = i.ValoreStringa;
                    // Under VerticalBooking an all-digit code is moved into IdChannelManager:
                    // "123" stores id 123 and clears the code, while "A12" stays a code.
                    if (model.Parametri.Tipo == "VerticalBooking" && System.Text.RegularExpressions.Regex.IsMatch(i.ValoreStringa,"^\\d+$"))
                    {
                        t.CodiceChannelManager = null;
                        t.IdChannelManager = int.Parse(i.ValoreStringa);
                    }
                    break;
                default:
                    i = new InputBox("Imposta l'ID", TipoTexbox.Integer, 10);
                    i.ShowDialog();
                    if (i.DialogResult == null) return;
                    t.IdChannelManager = i.ValoreIntero;
                    break;
            }
            
            
        }

        /// <summary>
        /// Loading room types, rates, availability and agencies runs in the model; these handlers
        /// only forward the click.
        /// </summary>
        private void btnTipologie_Click(object sender, RoutedEventArgs e)
        {
            model.RichiediTipologie();
        }
        private void btnTariffe_Click(object sender, RoutedEventArgs e)
        {
            model.GestioneTariffe();
        }

        private void btnDisponibilita_Click(object sender, RoutedEventArgs e)
        {
            model.GestioneDisponibilita();
        }

        private void btnAbilita_Click(object sender, MouseButtonEventArgs e)
        {

            // The interfacing checkbox and send-type combo are enabled only after the password
            // dialog returns true; cancelling keeps them disabled and the prompt text visible.
            GestioneAnagrafica.WPFInputPassword pin = new GestioneAnagrafica.WPFInputPassword("","O");
            pin.ShowDialog();

            if (pin.DialogResult != true) return;

            cbInterfacciamento.IsEnabled = true;
            cmbTipoInvio.IsEnabled = true;
            txtAbilita.Visibility = Visibility.Collapsed;
        }

        private void btnAgenzie_Click(object sender, RoutedEventArgs e)
        {
            model.RichiediAgenzie();
        }
    }
}
