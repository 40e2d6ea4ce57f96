/*
 * Picker over the view model's Unilav list with a live filter: typing in filtrodipendente narrows
 * lstdipunilav by name. One button closes and leaves SelezioneUnilav as the model holds it. The
 * other sets SelezioneUnilav to null before closing, so a caller can recognise a cancel by the
 * null selection.
 */
using Controlli;
using Libreria.GestioneTabelle;
using RapportiLavoro.Model;
using RapportiLavoro.VVModel;
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace RapportiLavoro
{
    /// <summary>
    /// Logica di interazione per WpfSelezioneUnilav.xaml
    /// </summary>
    public partial class WpfSelezioneUnilav : Window
    {
        private RapportiLavoroVVM model;

        public WpfSelezioneUnilav(RapportiLavoroVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = model;
            WindowStartupLocation = WindowStartupLocation.CenterOwner;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            model.SelezioneUnilav = null;
            Close();
        }

        private void TextBox_TextChanged(object sender, TextChangedEventArgs e)
        {
            var lista = lstdipunilav.ItemsSource as System.Collections.ObjectModel.ObservableCollection<SelezioneUnilav>;
            // The filter is a case-insensitive substring match on RagionprineVane; it stays empty
            // when ItemsSource is not an ObservableCollection<SelezioneUnilav>.
            lstdipunilav.Items.Filter = o => lista != null && o != null && ((SelezioneUnilav)o).RagionprineVane.ToUpper().Contains(filtrodipendente.Text.ToString().ToUpper());
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            // Starts with no filter, so the full list shows on opening.
            lstdipunilav.Items.Filter = null;
            filtrodipendente.Focus();
        }

        private void CheckBox_Checked(object sender, RoutedEventArgs e)
        {
            // Clearing the text fires TextChanged, which rebuilds the filter with an empty string.
            // Every non-null name contains the empty string, so the whole list shows again.
            filtrodipendente.Text = string.Empty;
            filtrodipendente.Focus();
        }
    }
}
