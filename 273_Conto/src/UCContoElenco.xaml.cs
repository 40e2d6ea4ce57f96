/*
 * Code-behind for the bill list view. It binds to the ContoVVM passed to the constructor and
 * forwards button, list and focus events to it. Exit first runs the model's final check and a
 * print check on the type Z bills. It then unloads the reservations and closes either the external
 * "Conto" page or the list page. The language controls are re-evaluated on load and after the bill
 * type field loses focus.
 */
using Conto.Helper;
using Conto.Model;
using Conto.Proxy;
using Conto.VVModel;
using Libreria;
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Page = System.Windows.Controls.Page;

namespace Conto
  {
  /// <summary>
  /// Logica di interazione per UCContoElenco.xaml
  /// </summary>
  public partial class UCContoElenco : UserControl
    {
    private ContoVVM model = null;

    public UCContoElenco()
      {
      InitializeComponent();
      }

    public UCContoElenco(ContoVVM model)
      {
      InitializeComponent();

      this.model = model;
      this.DataContext = model;

      // The notices box is made visible only when the model has notice text; otherwise it keeps
      // the visibility set in XAML.
      if( !string.IsNullOrEmpty( model.Avvisi ) ) txtAvvisi.Visibility = Visibility.Visible;
      }

    private void btnEsci_Click( object sender , RoutedEventArgs e )
      {
      // If the model's final check fails, nothing is unloaded and the view stays open.
      if( !model.ControlloDefinitivo() ) return;

      // Exit is blocked only when the type Z bills are mixed, some with swNonStampato set and some
      // without. For example, two Z bills with one flagged gives an error, and both flagged lets
      // the exit go ahead.
      int num = model.ListaCassa.Count( x => x.TipoCalcolo == "Z" && x.swNonStampato );
      if( num > 0 )
        {
        num = model.ListaCassa.Count( x => x.TipoCalcolo == "Z" && !x.swNonStampato );
        if( num > 0 )
          MessageBox.Show( "Devono essere stampati tutti i conti modificati!" , InfoGlobali.TitoloMessaggio , MessageBoxButton.OK , MessageBoxImage.Error );
        else
          {
          model.ScaricaPrenotazioni();
          // A value of 2 closes the page registered as "Conto" instead of returning to the list
          // page.
          if( model.TipoContoEsterno == 2 )
            InfoGlobali.ChiudiPagina( "Conto" );
          else
            model.EsciPageElenco();
          }
        }
      else
        {
        model.ScaricaPrenotazioni();
        if( model.TipoContoEsterno == 2 )
          InfoGlobali.ChiudiPagina( "Conto" );
        else
          model.EsciPageElenco();
        }
      }

    private void listView1_MouseDoubleClick( object sender , MouseButtonEventArgs e )
      {
      // Double-clicking a row prints that row's bill; an empty selection does nothing.
      if( listView1.SelectedItem != null ) model.StampaConto( listView1.SelectedItem as Cassa );
      }

    private void cmbTipoConto_LostFocus( object sender , RoutedEventArgs e )
      {
      // The bills are rebuilt before the language check, because that check reads the updated bill
      // type and language list.
      model.PreparaConti();
      VisualizzaNazione();
      }

    private void VisualizzaNazione()
      {
      // The language picker is shown only for type "F" bills, and only when at least one language
      // is available.
      if( model.TipoConto == "F" && model.ListaLingue.Count() > 0 )
        {
        lblLingua.Visibility = Visibility.Visible;
        crLingua.Visibility = Visibility.Visible;
        }
      else
        {
        lblLingua.Visibility = Visibility.Collapsed;
        crLingua.Visibility = Visibility.Collapsed;
        }
      }

    private void UserControl_Loaded( object sender , RoutedEventArgs e )
      {
      VisualizzaNazione();
      // On load, false is passed to the shared page-closing switch.
      InfoGlobali.ChiudiPaginaAbilitaDisabilita( false );
      }

    private void txtAvvisi_MouseDoubleClick( object sender , MouseButtonEventArgs e )
      {
      // The card choice is offered only when there are several cards and exactly one bill.
      if( model.ElencoCarte.Count() > 1 && model.ListaCassa.Count() == 1 ) // seleziona carta una solo per scontrino
        model.SelezionaCarta();
      }
    }
  }
