/*
 * Code-behind for the price-list screen, and all of its work goes through the shared view model.
 * The handlers create, save and delete list headers and tiers, and open items on a double click.
 * They switch swAbilitaListino and swAbilitaDettaglio to mark which part is being edited. After
 * each save or delete the lists are reloaded and both parts are disabled.
 */
using DGParcellazione.Model;
using DGParcellazione.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace DGParcellazione
{
  /// <summary>
  /// Logica di interazione per UCListino.xaml
  /// </summary>
  public partial class UCListino : UserControl
  {
    private DGParcellazioneVVM model;
    public UCListino ()
    {
    }

    public UCListino ( DGParcellazioneVVM model )
    {
      this.InitializeComponent();
      this.model = model;
      this.DataContext = model;
      // Loads the lists as soon as the screen opens. CaricaListini also clears any selected tier.
      model.CaricaListini ();
    }

    private void Button_Click ( object sender, RoutedEventArgs e )
    {
      // Does nothing while a list is selected or being edited, so a new header never replaces one
      // that is open.
      if ( model.Listino != null )
        return;
      model.Listino = new Testalistinoparcella ();
      // A new header has no saved Id yet, so it starts with an empty tier collection.
      model.DettagliListino = new System.Collections.ObjectModel.ObservableCollection<Dettagliolistinoparcella> ();
      model.swAbilitaListino = true;
      model.swAbilitaDettaglio = false;
    }

    private void Button_Click_1 ( object sender, RoutedEventArgs e )
    {
      model.AggiornaListino ();
      // The selection is cleared before refresh. refresh reloads Listini and disables both the
      // header and tier parts.
      model.Listino = null;
      refresh ();
    }
    void refresh ()
    {
      model.CaricaListini ();
      model.swAbilitaListino = false;
      model.swAbilitaDettaglio = false;
    }
    private void Button_Click_2 ( object sender, RoutedEventArgs e )
    {
      model.CancellaListino ();
      model.Listino = null;
      refresh ();
    }

    private void Button_Click_3 ( object sender, RoutedEventArgs e )
    {
      // A new tier needs an open price list and no tier already being edited. The tier takes the
      // list's Id as bridator IdTestata.
      if (model.DettaglioListino is not null | model.Listino is null)
        return;
      model.DettaglioListino = new Dettagliolistinoparcella ();
      model.DettaglioListino.IdTestata = model.Listino.Id;
      model.swAbilitaListino = false;
      model.swAbilitaDettaglio = true;
    }

    private void Button_Click_4 ( object sender, RoutedEventArgs e )
    {
      // Listino is not cleared here, so CaricaDettagli can still reload the tiers of the open list
      // after refresh.
      model.AggiornaDettaglio ();
      model.DettaglioListino = null;
      refresh ();
      model.CaricaDettagli ();
    }

    private void Button_Click_5 ( object sender, RoutedEventArgs e )
    {
      model.CancellaDettaglio ();
      model.DettaglioListino = null;
      // Reloading reads Listino.Id, so a list must still be open when a tier is deleted.
      model.CaricaDettagli ();
    }

    private void Button_Click_6 ( object sender, RoutedEventArgs e )
    {
      // Returns to the previous control on the shared screen stack.
      InfoPage.EsciPage (model.ListaUC);
    }

    /// <summary>
    /// Opening a list loads bridator tiers. The header stays editable through the two-way binding.
    /// </summary>
    private void listView1_MouseDoubleClick ( object sender, MouseButtonEventArgs e )
    {
      if ( listView1.SelectedItem == null )
        return;
      model.Listino = listView1.SelectedItem as Testalistinoparcella;
      model.CaricaDettagli ();
    }

    private void listView1_Copy_MouseDoubleClick ( object sender, MouseButtonEventArgs e )
    {
      if ( listView1_Copy.SelectedItem == null )
        return;
      // The as cast yields null if the selected item is not a tier.
      model.DettaglioListino = listView1_Copy.SelectedItem as Dettagliolistinoparcella;
      model.swAbilitaDettaglio = true;
    }
  }
}
