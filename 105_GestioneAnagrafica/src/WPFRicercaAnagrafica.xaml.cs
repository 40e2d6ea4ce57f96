/*
 * Search dialog that lets the user pick a registry record from a list managed by
 * GestioneAnagraficaVVM. Window_Loaded loads the records, and the search-type combo reorders them.
 * Filtra filters the list and Vai A jumps to a match. The hiding ShowDialog returns the chosen
 * record after the window closes.
 */
using GestioneAnagrafica.VVModel;
using Libreria.GestioneTabelle;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace GestioneAnagrafica;

/// <summary>
/// Logica di interazione per WPFRicercaAnagrafica.xaml
/// </summary>
public partial class WPFRicercaAnagrafica : Window
{
    private GestioneAnagraficaVVM model;

    public WPFRicercaAnagrafica()
    {
        InitializeComponent();
        model = new();
        model.ListaTipiRicerca = Libreria.GestioneTabelle.GestoreTabelle.GetTabelle(14, OrdineTabelle.Codice, ValoreNullo.Nessuno);

        model.TipoRicercaAnagrafica = model.ListaTipiRicerca.FirstOrDefault(x => x.Codice == "P");
        model.ListaTipiRicerca.Remove(model.TipoRicercaAnagrafica);
        model.TipoRicercaAnagrafica = model.ListaTipiRicerca.FirstOrDefault(x => x.Codice == "I");
        model.ListaTipiRicerca.Remove(model.TipoRicercaAnagrafica);
        model.TipoRicercaAnagrafica = model.ListaTipiRicerca.FirstOrDefault(x => x.Codice == "R");
        model.TipoRicercaAnagrafica.Descrizione = "Nome";


        DataContext = model;

    }
    private GestioneAnagrafica.Model.Anagrafica anagraficaselezionata = null;
    /// <summary>
    /// Hides Window.ShowDialog. It returns null if the window is closed by Esci or the title bar, a
    /// new empty Anagrafica after Nuovo, or else the selected row. A call through a Window
    /// reference runs the base method and gets no record.
    /// </summary>
    public new GestioneAnagrafica.Model.Anagrafica ShowDialog()
    {
        base.ShowDialog();

        return anagraficaselezionata;
    }
    private void btnEsci_Click(object sender, RoutedEventArgs e)
    {
        Close();
    }

    private void btnVaiA_Click(object sender, RoutedEventArgs e)
    {
        if (string.IsNullOrEmpty(model.StringaVaiA))
            return;
        ObservableCollection<GestioneAnagrafica.Model.Anagrafica> anag =
            (ObservableCollection<GestioneAnagrafica.Model.Anagrafica>)listView1.ItemsSource;
        var anagval = model.GetAnagrafica();
        if (anagval == null)
            return;
        // IndexOf relies on GetAnagrafica returning an item from the collection bound to
        // listView1.
        var i = anag.IndexOf(anagval);
        listView1.ScrollIntoView(listView1.Items[i]);
        listView1.SelectedItem = anagval;
    }

    private void btnFiltra_Click(object sender, RoutedEventArgs e)
    {
        model.FiltraAnagrafiche();
        // Scrolls back to the top after filtering; this is skipped when the result is empty.
        if (listView1.Items.Count != 0)
            listView1.ScrollIntoView(listView1.Items[0]);
    }

    private void btnSeleziona_Click(object sender, RoutedEventArgs e)
    {
        
        SelezionaAnagrafica();
    }

    private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
    {
        SelezionaAnagrafica();
    }

    private void SelezionaAnagrafica()
    {
        if (listView1.SelectedItem == null)
            return;
        anagraficaselezionata = listView1.SelectedItem as
            GestioneAnagrafica.Model.Anagrafica;
        Close();
    }

    private void Window_Loaded(object sender, RoutedEventArgs e)
    {
        model.Getanagrafiche();
    }

    private void cmbTiporicerca_SelectionChanged(object sender, SelectionChangedEventArgs e)
    {
        model.OrdinaAnagrafiche();
    }

    private void btnNuovo_Click(object sender, RoutedEventArgs e)
    {
        anagraficaselezionata = new();
        Close();
    }
}
