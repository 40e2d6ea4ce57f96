/*
 * View model shared by the settings and price-list screens, with every read and write delegated to
 * the provider. The constructor loads the studios and selects the one whose Id matches the studio
 * of the current firm. Setting StudioCorrente to a non-null value runs CaricaDG, which loads that
 * firm's settings record and services. The price-list methods return early when nothing is
 * selected and otherwise pass the current header or tier, or its Id, to the provider.
 */
using DGParcellazione.DataAccess;
using DGParcellazione.Model;
using Libreria;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;




namespace DGParcellazione.VVModel
{
  /// <summary>
  /// View model shared by the settings screen and the price-list screen. It holds the current
  /// studio, bridator billing-service choices, and the price list and tier being edited.
  /// </summary>
  public class DGParcellazioneVVM : ZENRELORModel
  {
    /// <summary>
    /// Stack of the screens shown, created by the host page and passed to InfoPage for navigation.
    /// </summary>
    public Stack<UserControl> ListaUC;

    /// <summary>
    /// Flags that mark whether the header or the tier part of the price-list screen is editable.
    /// </summary>
    bool swabilitalistino;
    bool swabilitadettaglio;
    ObservableCollection<Testalistinoparcella> listini;
    Testalistinoparcella listino;
    ObservableCollection<Dettagliolistinoparcella> dettaglilistino;
    Dettagliolistinoparcella dettagliolistino;
    DGParcellazioneProvider provider;
    private ObservableCollection<Studio> studi;
    private Studio studiocorrente;
    ObservableCollection<Articoli> servizi;
    Dgparcellazione dgparcellazione;

    public bool swAbilitaListino {
      get => swabilitalistino; set
      {
        swabilitalistino = value;
        this.OnPropertyChanged ( "swAbilitaListino" );
      }
    }
    public bool swAbilitaDettaglio {
      get => swabilitadettaglio; set
      {
        swabilitadettaglio = value;
        this.OnPropertyChanged ( "swAbilitaDettaglio" );
      }
    }

    public ObservableCollection<Testalistinoparcella> Listini {
      get => listini; set
      {
        listini = value;
        this.OnPropertyChanged ( "Listini" );
      }
    }
    public Testalistinoparcella Listino {
      get => listino; set
      {
        listino = value;
        this.OnPropertyChanged ( "Listino" );
      }
    }

    public ObservableCollection<Dettagliolistinoparcella> DettagliListino {
      get => dettaglilistino; set
      {
        dettaglilistino = value;
        this.OnPropertyChanged ( "DettagliListino" );
      }
    }
    public Dettagliolistinoparcella DettaglioListino {
      get => dettagliolistino; set {
        dettagliolistino = value;
        this.OnPropertyChanged ( "DettaglioListino" );
      }
    }

    public ObservableCollection<Studio> Studi {
      get => studi; set {
        studi = value;
        this.OnPropertyChanged ( "Studi" );
      }
    }
    public Studio StudioCorrente {
      get => studiocorrente; set {
        studiocorrente = value;
        // CaricaDG reads StudioCorrente.IdAzienda, so it runs only for a non-null studio.
        if (value is not null )
        this.CaricaDG ();
        this.OnPropertyChanged ( "StudioCorrente" );
        // Raised again even when CaricaDG did not run, so bindings re-read DGParcellazione for a
        // null studio as well.
        this.OnPropertyChanged ( "DGParcellazione" );
      }
    }
    public ObservableCollection<Articoli> Servizi { get => servizi; set {
        servizi = value;
        this.OnPropertyChanged("Servizi");
      } }

    public Dgparcellazione DGParcellazione {
      get => dgparcellazione; set {
        dgparcellazione = value;
        this.OnPropertyChanged ( "DGParcellazione" );
      }
    }

    public DGParcellazioneVVM ( DGParcellazioneProvider provider )
    {
      this.provider = provider;
      Studi = provider.GetStudi ();

      // When no studio is available, a message is shown and the page is closed.
      if ( Studi is null || Studi.Count == 0 )
      {
        MessageBox.Show ( "Nessun azienda collegata agli studi" );
        InfoGlobali.ChiudiPagina ( "DGParcellazione" );
      }

      // FirstOrDefault yields null when no studio matches, and then CaricaDG is skipped.
      StudioCorrente = Studi.FirstOrDefault ( x => x.Id == GestioneAnagrafica.DataAccess.RicercaAziendaProvider.GetIdStudio ( InfoGlobali.IdAziendaCorrente ) );
    }
    public void Esci ()
    {
      InfoGlobali.ChiudiPagina ( "DGParcellazione" );
    }

    /// <summary>
    /// Precondition: StudioCorrente is not null. A firm with no saved record gets a blank one tied
    /// to bridator IdAzienda, so that record passes the IdAzienda check.
    /// </summary>
    public void CaricaDG ()
    {
      this.DGParcellazione = provider.CaricaDG ( StudioCorrente.IdAzienda );

      // A null result from the provider means the firm has no saved record.
      if ( this.DGParcellazione is null )
      {
        this.DGParcellazione = new Dgparcellazione ();
        this.DGParcellazione.IdAzienda = StudioCorrente.IdAzienda;
      }
      // The service list is reloaded for each firm, so the choices follow the selected studio.
      this.Servizi = provider.GetServizi ( StudioCorrente.IdAzienda );
    }

    public void AggiornaDG ()
    {
      provider.AggiornaDG ( this.DGParcellazione );
    }

    internal void CaricaListini ()
    {
      Listini = provider.GetListini ();
      // Clears the selected tier so that none from earlier data stays active after a reload.
      DettaglioListino = null;
    }

    internal void AggiornaListino ()
    {
      if ( Listino == null )
        return;
      // When the code or description is empty, only a message is shown and nothing is saved.
      if ( string.IsNullOrEmpty ( Listino.Codice ) || string.IsNullOrEmpty(Listino.Descrizione))
      {
        MessageBox.Show ( "Impsotare codice e descrizione" );
      }
      else
        provider.AggiornaListino ( Listino );
    }

    internal void AggiornaDettaglio ()
    {
      if ( DettaglioListino == null )
        return;
      // Only a null check happens here, and the tier's own validation is not consulted before
      // saving.
      provider.AggiornaDettaglio ( DettaglioListino );
    }

    internal void CancellaListino ()
    {
      if ( Listino == null )
        return;
      // Deletion goes by Id, so a header that was never saved is still sent to the provider with
      // its default Id.
      provider.CancellaListino ( Listino.Id );
    }

    internal void CancellaDettaglio ()
    {
      if ( DettaglioListino == null )
        return;
      provider.CancellaDettaglio ( DettaglioListino.Id );
    }

    /// <summary>
    /// Precondition: Listino is not null, since bridator Id selects the tiers. Editing stays off until a
    /// tier is picked.
    /// </summary>
    internal void CaricaDettagli ()
    {
      DettagliListino = provider.GetDettagli ( Listino.Id );
      swAbilitaDettaglio = false;
    }
  }
}
