/*
 * Per-depot stock detail view over the shared view-model. On load it reports its height and hides
 * layout parts according to view-model flags. A double-click on a stock row puts a copy of it into
 * edit and then computes the average margin from its figures. The add button starts a new record,
 * leaving the year field reloads the stock figures, and exit returns through the view-model.
 */
using Controlli;
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Ink;
using System.Windows.Input;
using System.Windows.Media.Animation;


using Libreria;
using Giacenze.VVModel;

namespace Giacenze
{
    /// <summary>
    /// Interaction logic for UCGiacenzeDeposito.xaml
    /// </summary>
    public partial class UCGiacenzeDeposito : UserControl
    {
        GiacenzeVVM model = null;
        public UCGiacenzeDeposito()
        {
        }

        public UCGiacenzeDeposito(GiacenzeVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = this.Height;
            // When swTaglieColori is Hidden, grid row 3 is collapsed to height 0; otherwise it is
            // set to 90.
            if (model.swTaglieColori == System.Windows.Visibility.Hidden)
                grid1.RowDefinitions[3].Height = new GridLength(0);
            else
                grid1.RowDefinitions[3].Height = new GridLength(90);
            // The second column of grdEsercizi is kept only when UtilizzoSezionali is true and the
            // visibility level is 9. The count check keeps a later Loaded event from removing a
            // second column.
            if (model.DGMagazzino.UtilizzoSezionali != true || Libreria.InfoGlobali.LivelloVisibilita != 9)
                if (grdEsercizi.Columns.Count() == 2) grdEsercizi.Columns.RemoveAt(1);
        }

        private void MargineMedio()
        {
            // If ScarichiValore is 0 the step is skipped, which avoids dividing by zero and leaves
            // MargineMedio as it was. Example: CarichiValore 1000, InizialeValore 200,
            // CarichiMedia 10, Esistenza 40, ScarichiValore 1000 gives (1200 - 400) / 1000 * 100 =
            // 80, then 80 - 100 = -20, then times -1 = 20.
            if (model.ItemCorrenteGiacenze.GiacenzeCalcolo.ScarichiValore != 0)
                model.MargineMedio = Libreria.FunzioniNumeriche.Arrotonda(((model.ItemCorrenteGiacenze.GiacenzeCalcolo.CarichiValore + model.ItemCorrenteGiacenze.GiacenzeCalcolo.InizialeValore - (model.ItemCorrenteGiacenze.GiacenzeCalcolo.CarichiMedia * model.ItemCorrenteGiacenze.GiacenzeCalcolo.Esistenza)) / model.ItemCorrenteGiacenze.GiacenzeCalcolo.ScarichiValore * 100 - 100) * (-1), 2);
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void lstArticoliGiacenze_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (lstArticoliGiacenze.SelectedItem == null) return;
            model.ItemCorrenteGiacenze = new Model.Giacenze();
            model.ItemCorrenteGiacenze = (lstArticoliGiacenze.SelectedItem as Model.Giacenze).Clone() as Model.Giacenze;
            model.ModificaGiacenze();
            // This runs after ModificaGiacenze, so it reads the figures of the copy now held in
            // ItemCorrenteGiacenze.
            MargineMedio();
        }

        private void btnAggiungiGiacenze_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiGiacenze();
            // Focus goes to the year field, so leaving it after typing triggers LeggiGiacenze
            // through the LostKeyboardFocus handler below.
            txtEsercizio.Focus();
        }

        private void TextBox_LostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.LeggiGiacenze();
        }
        
    }
}
