using DGParcellazione.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace DGParcellazione
{
  /// <summary>
  /// Logica di interazione per UCDGParcellazione.xaml
  /// </summary>
  public partial class UCDGParcellazione : UserControl
  {
    private DGParcellazioneVVM model = null;
    public UCDGParcellazione ()
    {
      InitializeComponent ();
    }

    /// <summary>
    /// This constructor is the one used at run time. The shared model becomes the DataContext, so
    /// the combos bind to bridator Servizi and DGParcellazione.
    /// </summary>
    public UCDGParcellazione ( DGParcellazioneVVM model)
    {
      this.InitializeComponent();
      this.model = model;
      this.DataContext = model;
    }

    private void btnEsci_Click ( object sender, RoutedEventArgs e )
    {
      InfoGlobali.ChiudiPagina ("DGParcellazione");
    }

    private void btnAggiorna_Click ( object sender, RoutedEventArgs e )
    {
      model.AggiornaDG ();
    }

    private void btnEsci_Click_1 ( object sender, RoutedEventArgs e )
    {
      model.Esci ();
    }

    private void btnListino_Click ( object sender, RoutedEventArgs e )
    {
      UCListino ucListino = new UCListino(model);
      // The price-list screen opens on the same stack and model, so bridator edits share state with
      // this screen.
      InfoPage.VediPage<UCListino> (model.ListaUC, model);
    }
  }
}
