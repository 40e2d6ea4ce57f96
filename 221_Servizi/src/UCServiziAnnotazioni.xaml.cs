/*
 * Notes subform bound to the shared ServiziVVM. It keeps a fresh Annotazioni in
 * AnnotazioneCorrente: the constructor creates one, and each time the search combo loses focus the
 * current note is stored and replaced. Double-clicking a listed note deletes it.
 */
using System.Windows.Controls;
using Servizi.VVModel;
using Servizi.Model;
using System.Windows.Input;
using System.Windows;
using Controlli;
using Libreria;

namespace Servizi
{
    /// <summary>
    /// Interaction logic for UCServiziAnnotazioni.xaml
    /// </summary>
    public partial class UCServiziAnnotazioni : UserControl
    {
        private ServiziVVM model = null;
        public UCServiziAnnotazioni()
        {
            InitializeComponent();
        }

        public UCServiziAnnotazioni(ServiziVVM model)
        {
            InitializeComponent();
           this.model = model;
           DataContext = model;
           // Starts from an empty annotation so the search combo does not show one left from an
           // earlier use.
           this.model.AnnotazioneCorrente = new Annotazioni();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.Esci();
        }

        private void ComboRicerca_LostFocus(object sender, RoutedEventArgs e)
        {
            if (model.AnnotazioneCorrente == null) return;
            // The note is stored first and only then replaced, so the new empty object does not
            // overwrite the entry being saved.
            model.AggiornaArticoliAnnotazioni();
            model.AnnotazioneCorrente = new Annotazioni();
        }

        private void lstAnnotazioni_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (lstAnnotazioni.SelectedItem == null) return;
            Articoliannotazioni art = lstAnnotazioni.SelectedItem as Articoliannotazioni;
            // Deletion happens on the double-click with no confirmation step here.
            model.CancellaArticoliAnnotazioni(art);
        }
    }
}
