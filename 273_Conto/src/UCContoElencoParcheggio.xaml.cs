/*
 * Code-behind for the parking list view, bound to the ContoVVM given to the constructor.
 * Confirming departure requires a selection with no charges on any selected guest, plus a Yes
 * answer. It then frees the selected guests and leaves the page.
 */
using Conto.Model;
using Conto.VVModel;
using Libreria;
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace Conto
  {
  /// <summary>
  /// Logica di interazione per UCContoElencoParcheggio.xaml
  /// </summary>
  public partial class UCContoElencoParcheggio : UserControl
    {
    private ContoVVM model = null;

    public UCContoElencoParcheggio()
      {
      InitializeComponent();
      }

    public UCContoElencoParcheggio( ContoVVM model )
      {
      InitializeComponent();

      this.model = model;
      this.DataContext = model;
      }

    private void btnEsci_Click( object sender , RoutedEventArgs e )
      {
      model.EsciPageElencoParcheggio();
      }

    private void btnConferma_Click( object sender , RoutedEventArgs e )
      {
      // If any selected guest has charges, the whole confirm silently does nothing and frees no
      // one.
      if( model.ListaParcheggio.Where( x => x.Selezionato ).Any( s => !FunzioniNumeriche.IsNullOrZero( s.TotaleAddebiti ) ) )
        {
        return;
        }

      if( model.ListaParcheggio.Where( x => x.Selezionato ).Count() == 0 ) return;

      // The dialog defaults to No, so pressing Enter frees no one.
      if( MessageBox.Show( "Confermi la partenza degli ospiti selezionati?" , InfoGlobali.TitoloMessaggio , MessageBoxButton.YesNo , MessageBoxImage.Question , MessageBoxResult.No ) == MessageBoxResult.Yes )
        {

        model.LiberaParcheggio();

        model.EsciPageElencoParcheggio();
        }
      }

    private void btnTutti_Click( object sender , RoutedEventArgs e )
      {
      // Only guests with null or zero charges are ticked, and guests already ticked stay ticked,
      // matching the rule checked on confirm.
      foreach( var item in model.ListaParcheggio )
        {
        if( FunzioniNumeriche.IsNullOrZero( item.TotaleAddebiti ) )
          item.Selezionato = true;
        }
      }
    }
  }
