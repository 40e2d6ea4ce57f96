/*
 * Shows the list of condominiums and turns each key, click and double-click into a call on the
 * shared CondominiVVM, which holds the state that the condominium pages share. The constructor
 * keeps that model and sets it as DataContext, so the XAML bindings read and write its properties,
 * such as StringaVaiA, which the Enter handler checks.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Libreria;
using Condomini.VVModel;
using Condomini.Model;

namespace Condomini
{
    /// <summary>
    /// The list of condominiums: search, filter by office, open one, add one, import.
    /// </summary>
    public partial class UCCondomini : UserControl
    {
        CondominiVVM model = null;

        public UCCondomini(CondominiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            // The pages of a condominium are offered only once one is opened.
            model.Pannello.Visibility = Visibility.Collapsed;
        }

        private void txtVaiA_KeyDown(object sender, KeyEventArgs e)
        {
            // Other keys do nothing, and so does Enter while StringaVaiA is null or empty; when
            // GetCondominio finds no match, the current selection is left as it is.
            if (e.Key != Key.Enter || string.IsNullOrEmpty(model.StringaVaiA)) return;
            Aziende trovato = model.GetCondominio();
            if (trovato == null) return;
            // Selecting the match and then scrolling to it shows it even when it lies outside the
            // visible part of the list.
            listView1.SelectedItem = trovato;
            listView1.ScrollIntoView(trovato);
        }

        private void btnFiltra_Click(object sender, RoutedEventArgs e)
        {
            model.FiltraCondomini();
        }

        private void cmbStudio_LostFocus(object sender, RoutedEventArgs e)
        {
            model.FiltraCondomini();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView1.SelectedItem == null) return;
            model.Modifica((Aziende)listView1.SelectedItem);
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiungi();
        }

        private void btnTravasi_Click(object sender, RoutedEventArgs e)
        {
            model.TravasiGeco();
            model.MenuIniziale();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("Condomini");
        }
    }
}
