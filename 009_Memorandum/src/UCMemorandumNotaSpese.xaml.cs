/*
 * Forwards the expense-note screen's button clicks and list double-click to the shared
 * MemorandumVVM, which is also its data context, so the view itself holds no logic. After a row is
 * picked for editing or a new one is added, keyboard focus moves to the description box.
 */
using Libreria;
using Memorandum.Model;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Memorandum
{
    /// <summary>
    /// Interaction logic for UCMemorandumNotaSpese.xaml
    /// </summary>
    public partial class UCMemorandumNotaSpese : UserControl
    {
        /// <summary>
        /// Assigned only by the constructor that takes a model, and every handler calls through it.
        /// </summary>
        VVModel.MemorandumVVM model = null;
        public UCMemorandumNotaSpese()
        {
        }
        public UCMemorandumNotaSpese(VVModel.MemorandumVVM model)
        {
            // The control's XAML must be loaded before bridator context is set, so the named controls
            // exist when the handlers run.
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        // COMMAND ----------------------------------------------- COMMAND

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaNotaSpese();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaNotaSpese();
        }

        private void lvNotaSpese_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // A double-click with nothing selected, such as on empty space in the list, does
            // nothing.
            if (lvNotaSpese.SelectedItem == null) return;
            model.ModificaNotaSpese(lvNotaSpese.SelectedItem as Memorandumnotaspese);
            // Focus moves after the model call, so typing starts in the description field once
            // editing begins.
            txtDescrizione.Focus();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiNotaSpese();
            txtDescrizione.Focus();
        }
    }
}
