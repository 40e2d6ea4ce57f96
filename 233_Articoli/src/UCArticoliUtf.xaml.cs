/*
 * User control for the excise data of the current article, bound to ArticoliVVM. On load it
 * records its height and focuses the capacity box. A change of contrassegno type looks up a
 * matching cut code by capacity range. Leaving the excise combo stores the chosen excise id,
 * reloads the article codes and rebinds their combo.
 */
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Input;
using Articoli.Model;
using GestioneAnagrafica.Model;
using Articoli.VVModel;
using Controlli;

namespace Articoli
{
    /// <summary>
    /// Logica di interazione per UCArticoliUtf.xaml
    /// </summary>
    public partial class UCArticoliUtf : UserControl
    {
        ArticoliVVM model = null;

        public UCArticoliUtf()
        {
        }

        public UCArticoliUtf(ArticoliVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = this.Height;
            txtCapacita.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }   

        private void cmbTipocontrassegno_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // ItemCorrente must be non-null; an empty or null type does nothing.
            if (!String.IsNullOrEmpty(model.ItemCorrente.UtfTipoContrassegno))
            {
                string codice = model.ItemCorrente.UtfTipoContrassegno;

                // Entries without an upper bound are skipped, and both bounds are inclusive. For
                // example, capacity 0.75 matches a range of 0.5 to 1.0 if the entry's
                // compatibility contains the code.
                var item = model.ListaUtfTaglioContrassegni.FirstOrDefault(x => x.TagliaA != null && x.CompatibilitaTipoContrassegno.Contains(codice) && model.ItemCorrente.UtfCapacita >= x.TagliaDa && model.ItemCorrente.UtfCapacita <= x.TagliaA);

                // When no entry matches, the previous cut code is kept.
                if (item != null) model.ItemCorrente.UtfTaglioContrassegno = item.Codice;
            }
        }

        private void cboAccise_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            LibreriaMagazzino.Model.Tabelleaccise row = cboAccise.SelectedItem as LibreriaMagazzino.Model.Tabelleaccise;
            // With no selection, UtfArticoliAccise keeps its old value, but the list is still
            // reloaded.
            if (row != null) model.UtfArticoliAccise = row.Id;
            model.CaricaUtfArticoli();
            // ItemsSource is assigned after the reload so the combo shows the list
            // CaricaUtfArticoli produced.
            cboUtfArticolo.ItemsSource = model.ListaUtfArticoliCodici;
        }
    }
}
