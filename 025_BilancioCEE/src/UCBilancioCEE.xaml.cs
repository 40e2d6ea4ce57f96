/*
 * Code-behind for the main balance-sheet view. It binds to a shared BilancioCEEVVM, registers
 * itself on it as UCBL, and forwards button clicks, combo changes and focus changes to model
 * methods. Tab changes load the section whose code matches the tab index, and the model remembers
 * the last index so reselecting a tab does not reload it. An edited amount is located through a
 * positional code in the text box Tag, written both into the section tree and into the current
 * balance's value list, and the totals are then recalculated.
 */
using Controlli;
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;


namespace BilancioCEE
{
    /// <summary>
    /// Logica di interazione per UCBilancioCEE.xaml
    /// </summary>
    public partial class UCBilancioCEE : UserControl
    {
        /// <summary>
        /// View model used by every handler; only the constructor that takes a model assigns it.
        /// </summary>
        VVModel.BilancioCEEVVM model = null;
        public UCBilancioCEE()
        {
        }
        /// <summary>
        /// Makes the model the binding source and gives it a back-reference to this view, so the
        /// model must be non-null here.
        /// </summary>
        public UCBilancioCEE(VVModel.BilancioCEEVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            model.UCBL = this;
        }

        //UserControl_Loaded
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
        }

        #region ---------------------Bottoni Funzioni---------------------

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Closes the page by name through the global helper rather than through the model.
            Libreria.InfoGlobali.ChiudiPagina("BilancioCEE");
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaValoriCEE();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaValoriCEE();
        }

        private void btnCalcolo_Click(object sender, RoutedEventArgs e)
        {
            model.CalcoloBilancioCee();
        }

        private void btnStampaCalcolo_Click(object sender, RoutedEventArgs e)
        {
            model.StampaCalcolo();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.Stampa();
        }

        private void btnProfili_Click(object sender, RoutedEventArgs e)
        {
            // Profiles, notes, XBRL, Infocamere and taxonomy actions run only for the "CEEA" and
            // "MICRO" balance types. For any other TipoBilancio value, including null, the click
            // does nothing.
            if (model.TipoBilancio == "CEEA" || model.TipoBilancio == "MICRO") model.VegiPageProfili();
        }

        private void btnNi_Click(object sender, RoutedEventArgs e)
        {
            if (model.TipoBilancio == "CEEA" || model.TipoBilancio == "MICRO") model.VegiPageNotaIntegrativa();
        }

        private void btnXbrl_Click(object sender, RoutedEventArgs e)
        {
            if (model.TipoBilancio == "CEEA" || model.TipoBilancio == "MICRO") model.Xbrl();
        }

        private void btnInfocamere_Click(object sender, RoutedEventArgs e)
        {
            if (model.TipoBilancio == "CEEA" || model.TipoBilancio == "MICRO") model.Infocamere();
        }

        private void btnTassonomie_Click(object sender, RoutedEventArgs e)
        {
            if (model.TipoBilancio == "CEEA" || model.TipoBilancio == "MICRO") model.VegiPageTassonomia();
        }

        private void btnTassonomieNI_Click(object sender, RoutedEventArgs e)
        {
            if (model.TipoBilancio == "CEEA" || model.TipoBilancio == "MICRO") model.VegiPageTassonomiaNI();
        }

        //cmbAzienda_SelectedItemChanged
        private void cmbAzienda_SelectedItemChanged(object sender, ElementoEventArgs e)
        {
            model.ImpostaAzienda();
        }

        //txtEsercizio_PreviewLostKeyboardFocus
        private void txtEsercizio_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Holding Shift while focus leaves the year field skips the taxonomy reload; every
            // other focus loss reloads it.
            if (Keyboard.Modifiers == ModifierKeys.Shift)
                return;
            model.CaricaTassonomia(false);
        }
        //ComboBox_SelectionChanged
        private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.CaricaTassonomia(false);
        }
        #endregion

        #region ---------------------Tabell Controlli-------------------
        private void tbcBilancio_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Nothing loads until a balance type is set. Comparing with NumeroTabControl ignores
            // change events that do not move this tab, such as ones bubbling up from the nested
            // selector.
            if (!string.IsNullOrEmpty(model.TipoBilancio))
            {
                TabControl senderTab = (TabControl)sender;
                if (senderTab.SelectedIndex != model.NumeroTabControl)
                {
                    model.NumeroTabControl = senderTab.SelectedIndex;
                    // Indexes 0 to 2 load the sections "AP", "AO" and "E", and index 3 runs the
                    // balance check. For example, moving to the third tab stores 2 and loads "E".
                    switch (senderTab.SelectedIndex)
                    {
                        case 0:
                            model.CaricaBilancio("AP");
                            break;
                        case 1:
                            model.CaricaBilancio("AO");
                            break;
                        case 2:
                            model.CaricaBilancio("E");
                            break;
                        case 3:
                            model.CtrBilancio();
                            break;

                    }
                }
            }
        }

        /// <summary>
        /// This handler is for the inner tab control, which switches between "AP" and "PP" and
        /// tracks bridator own selected index separately from the outer tabs.
        /// </summary>
        private void tbcBilancioPatrimoniale_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            TabControl senderTab = (TabControl)sender;
            if (senderTab.SelectedIndex != model.NumeroTabControlPatrimoniale)
            {
                model.NumeroTabControlPatrimoniale = senderTab.SelectedIndex;
                // Index 0 reloads "AP", as outer tab 0 does, and index 1 loads "PP".
                switch (senderTab.SelectedIndex)
                {
                    case 0:
                        model.CaricaBilancio("AP");
                        break;
                    case 1:
                        model.CaricaBilancio("PP");
                        break;
                }
            }
        }

        /// <summary>
        /// The Tag holds a position code: one digit for depth (1 to 5), then five two-digit indexes
        /// for the A, I, Num, Let and Rigo levels. For example, "30102030000" gives depth 3 with
        /// indexes 1, 2, 3, 0, 0, so the amount goes to ElencoSezione[1].ListaI[2].ListaNum[3].
        /// </summary>
        private void TextBox_LostFocus(object sender, RoutedEventArgs e)
        {
            Controlli.TextBox txt = (Controlli.TextBox)sender;
            // Boxes without a Tag are not amount fields and are ignored. A Tag shorter than 11
            // characters makes Substring throw.
            if (txt.Tag == null) return;
            string rigo = txt.Tag.ToString();
            int sezione = Convert.ToInt32(rigo.Substring(0, 1));
            int? valore;
            valore = null;
            // An empty box stores null rather than zero; non-numeric text makes Convert.ToInt32
            // throw.
            if (!string.IsNullOrEmpty(txt.Text?.ToString())) valore = Convert.ToInt32(txt.Text);
            // All five indexes are stored on the model before the switch, even those the chosen
            // depth does not use.
            model.ARigo = Convert.ToInt32(rigo.Substring(1, 2));
            model.IRigo = Convert.ToInt32(rigo.Substring(3, 2));
            model.NumRigo = Convert.ToInt32(rigo.Substring(5, 2));
            model.LetRigo = Convert.ToInt32(rigo.Substring(7, 2));
            model.RigoRigo = Convert.ToInt32(rigo.Substring(9, 2));
            int idTassRiga = 0;
            // Each case walks down from ElencoSezione using the stored indexes. A depth outside 1
            // to 5 leaves idTassRiga at 0.
            switch (sezione)
            {
                case 1:
                    Model.ASezione asez = model.ElencoSezione[model.ARigo];
                    asez.Importo = valore;
                    idTassRiga = asez.Id;
                    break;
                case 2:
                    Model.ISezione isez = model.ElencoSezione[model.ARigo].ListaI[model.IRigo];
                    isez.Importo = valore;
                    idTassRiga = isez.Id;
                    break;
                case 3:
                    Model.NumSezione numsez = model.ElencoSezione[model.ARigo].ListaI[model.IRigo].ListaNum[model.NumRigo];
                    numsez.Importo = valore;
                    idTassRiga = numsez.Id;
                    break;
                case 4:
                    Model.LetSezione letsez = model.ElencoSezione[model.ARigo].ListaI[model.IRigo].ListaNum[model.NumRigo].ListaLet[model.LetRigo];
                    letsez.Importo = valore;
                    idTassRiga = letsez.Id;
                    break;
                case 5:
                    Model.RigoSezione rsez = model.ElencoSezione[model.ARigo].ListaI[model.IRigo].ListaNum[model.NumRigo].ListaLet[model.LetRigo].ListaRigo[model.RigoRigo];
                    rsez.Importo = valore;
                    idTassRiga = rsez.Id;
                    break;
            }
            // Mirrors the amount into the current balance's value list by taxonomy id; First
            // throws if no entry matches. Totals are then recalculated with true.
            Model.Ceebilanciovalori vCEE = model.BilancioCorrente.ListaValori.First(x => x.IdTassonomia == idTassRiga);
            vCEE.Importo = valore;
            model.CalcoloTotaliBilancio(true);
        }

        private void btnValoriCalcolati_Click(object sender, RoutedEventArgs e)
        {
            Controlli.Button bt = (Controlli.Button)sender;
            // The button Tag carries the taxonomy id as text, and it must fit in a short.
            short idTassoncomia = Convert.ToInt16(bt.Tag.ToString());
            model.Visualizzaconti(idTassoncomia);
        }

        private void btnNote_Click(object sender, RoutedEventArgs e)
        {
            Controlli.Button bt = (Controlli.Button)sender;
            // Uses the same Tag convention as the calculated-values button.
            short idTassoncomia = Convert.ToInt16(bt.Tag.ToString());
            model.GestioneNote(idTassoncomia);
        }
        #endregion
    }
}
