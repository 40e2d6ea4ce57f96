/*
 * Hosts the payslip management screen and binds it to the shared view model, giving the model its
 * button panel and calculation frame. The exit and continue buttons both save the data first, then
 * leave the calculation or move to the next employee. The continue button is hidden when
 * TipoSequenza is longer than one character. Clicking the note shows the employee's web note when
 * it is not blank.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using CalcoloCedolini.VVModel;

namespace CalcoloCedolini
{
    /// <summary>
    /// Interaction logic for UCCalcoloCedoliniGestione.xaml
    /// </summary>
    public partial class UCCalcoloCedoliniGestione : UserControl
    {
        CalcoloCedoliniVVM model = null;
        
        public UCCalcoloCedoliniGestione()
        {
        }

        /// <summary>
        /// Chains to the empty constructor, then loads the XAML before handing pannelloBottoni1 and
        /// FrameCalcolo to the view model.
        /// </summary>
        public UCCalcoloCedoliniGestione(CalcoloCedoliniVVM model)
            : this()
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            this.model.Pannello = pannelloBottoni1;
            this.model.FrameCalcolo = FrameCalcolo;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.SalvaDati();
            model.EsciPageCalcolo();
        }

        private void btnProsegui_Click(object sender, RoutedEventArgs e)
        {
            model.SalvaDati();
            model.DipendenteSuccessivo();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Any TipoSequenza longer than one character, such as "AB", hides Prosegui.
            if(model.TipoSequenza.Length>1)
                btnProsegui.Visibility = Visibility.Hidden;
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaCedolino();
        }

        private void MostraNota(object sender, MouseButtonEventArgs e)
        {
            // A note made only of spaces counts as empty and shows no message box.
            if (!string.IsNullOrEmpty(model.DipendenteCorrente.NotaWeb.Trim()))
                MessageBox.Show(model.DipendenteCorrente.NotaWeb);
        }
    }
}
