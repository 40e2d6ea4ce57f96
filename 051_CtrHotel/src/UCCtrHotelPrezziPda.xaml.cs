/*
 * Price screen for the contract, bound to the shared CtrHotelVVM. Loading calls
 * CaricaCtrHotelPrezziPda, and a double-click on a row puts a Clone of it into
 * CtrHotelPrezziPdaCorrente and enables editing. The season combo writes the chosen season's Id
 * into that current row.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Libreria;
using CtrHotel.VVModel;
using CtrHotel.Model;

namespace CtrHotel
{
    /// <summary>
    /// Interaction logic for UCCtrHotelPrezziPda.xaml
    /// </summary>
    public partial class UCCtrHotelPrezziPda : UserControl
    {
        CtrHotelVVM model = null;
        public UCCtrHotelPrezziPda()
        {
            InitializeComponent();
        }
        public UCCtrHotelPrezziPda(CtrHotelVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.CaricaCtrHotelPrezziPda();
        }

        private void lvwTipologie_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Ctrhotelprezzipda t = this.lvwTipologie.SelectedItem as Ctrhotelprezzipda;
            if (t == null) return;
            // The Clone is set before editing is enabled and focus moves to the price reference
            // box. An empty selection returns before any of this.
            model.CtrHotelPrezziPdaCorrente = t.Clone() as Ctrhotelprezzipda;
            model.IsEnabledCtrHotelPrezziPda = true;
            this.txtRiferimentoPrezzo.Focus();
        }

        private void cboStagione_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Without a selected season, the current row keeps its season Id.
            if (this.cboStagione.SelectedItem != null)
            {
                Ctrhotelstagioni q = (Ctrhotelstagioni)this.cboStagione.SelectedItem;
                model.CtrHotelPrezziPdaCorrente.IdCtrhotelStagioni = q.Id;
            }                
        }
    }
}
