/*
 * Drives an availability screen: it holds the bound lists and selections, loads data through a
 * DisponibiltaProvider and draws the result into a CalendarioDisponibilita. The constructor fills
 * the types, structures and contracts and the five view choices. CaricaDatiDisponibilita then
 * loads either the availability, allotment, series, booking and other-resource lists or, for view
 * 5, the sold data, and always ends with ridisegnadisponibilita. That redraw dispatches on
 * TipoVisualizzazione.Id to the availability, booking or sold-data drawing; the sold-data drawing
 * builds per-type containers with occupancy percentages and channel trees, plus a combined total.
 * Changing structure or start date reloads only while swcaricadati is set, while changing view or
 * contract only redraws.
 */
using Disponibilita.ControlliDisponibilita;
using Disponibilita.DataAccess;
using Disponibilita.Model;
using LibreriaHotel;
using Libreria;
using Libreria.GestioneTabelle;
using System.Collections.ObjectModel;
using System.Windows.Threading;
using Libreria.dGesthotel.ModelGDO;
using Libreria.dGesthotel.DataAccessGDO;
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Data;
using System.Windows.Media.Converters;
using LibreriaHotel.Model;
using Libreria.ControlliUtente;
using Libreria.GestioneFile;
using Libreria.Costanti;

namespace Disponibilita.VVModel;

public partial class DisponibilitaVVM:  ZENRELORModel
{
    /// <summary>
    /// Sold-data rows per room type. Only the view-5 branch of CaricaDatiDisponibilita fills this,
    /// and disegnavenduto draws nothing while it is null.
    /// </summary>
    ObservableCollection<DatoVenduto> listatipologievenduto;
    public ObservableCollection<DatoVenduto> ListaTipologieVenduto
    {
        get { return listatipologievenduto; }
        set
        {
            listatipologievenduto = value;
            OnPropertyChanged(nameof(ListaTipologieVenduto));
        }
    }

    public Grid grdTotali { get; set; }
    

    /// <summary>
    /// Must be assigned before CaricaDatiDisponibilita runs, since that method dereferences it to
    /// check the central panel and to call Ricarica.
    /// </summary>
    public UCDisponibilita? usercontrol;

    bool swallotmentgarantite;
    /// <summary>
    /// These two flags start true and are cleared in the constructor only for specific licence
    /// values or a specific user code.
    /// </summary>
    bool swordinetipologia=true;
    bool swriducidettaglioallotment=true;
    bool swopzione;
    bool swallotment;
    bool swattesa;
    bool swchiuse;
    bool swserie;
    /// <summary>
    /// Gate for the automatic reloads in the StrutturaCorrente and DataInizio setters. It starts
    /// false, so the assignments made in the constructor only store values and load nothing.
    /// </summary>
    bool swcaricadati=false;

    ContenitoreDati datiallotment;
    ContenitoreDati datidispontipologia;
    ContenitoreDati datiserie;
    ContenitoreDati datialtrerisorse;

    Obvitix datigenerali = VarieHotel.GetObviTix();
    
    /// <summary>
    /// Set true once a display has been drawn; CaricaDatiDisponibilita reads it to decide whether
    /// the user control needs a full Ricarica or only a redraw.
    /// </summary>
    public bool swVisualizzato { get; set; }

    Libreria.GestioneTabelle.Tabelle tipovisualizzazione;
    ObservableCollection<Libreria.GestioneTabelle.Tabelle> listatipovisualizzazione;
    public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoVisualizzazione
    {
        get { return listatipovisualizzazione; }
        set
        {
            listatipovisualizzazione = value;
            OnPropertyChanged(nameof(ListaTipoVisualizzazione));
        }
    }

    /// <summary>
    /// Changing the view only redraws from the lists already loaded. When the previous value is
    /// null the redraw is skipped, so the constructor's first assignment just stores view 1.
    /// Switching to view 4 or 5 therefore shows the allotment-reduced counts or the sold data only
    /// after the next CaricaDatiDisponibilita.
    /// </summary>
    public Libreria.GestioneTabelle.Tabelle TipoVisualizzazione
    {
        get { return tipovisualizzazione; }
        set
        {
            Libreria.GestioneTabelle.Tabelle? vecchio =tipovisualizzazione;
            tipovisualizzazione = value;
            OnPropertyChanged(nameof(TipoVisualizzazione));
            if (value != vecchio && vecchio != null)
            {
                if (TipoVisualizzazione != null)
                {
                    // Contract selection is shown only for view 2 and collapsed for every other
                    // view.
                    if (TipoVisualizzazione.Id == 2)
                        ContrattiVisible = Visibility.Visible;
                    else
                        ContrattiVisible = Visibility.Collapsed;
                    ridisegnadisponibilita();
                }
            }
        }
    }

    Visibility contrattivisible;
    public Visibility ContrattiVisible
    {
        get { return contrattivisible; }
        set
        {
            contrattivisible = value;
            OnPropertyChanged(nameof(ContrattiVisible));
        }
    }


    ObservableCollection<CameraChiusa> listacamerechiuse;
    public ObservableCollection<CameraChiusa> ListaCamereChuse
    {
        get { return listacamerechiuse; }
        set
        {
            listacamerechiuse = value;
        }
    }

    StrutturaRicettiva? strutturacorrente;
    /// <summary>
    /// Reloads only when a different non-null structure is set and swcaricadati is on; the property
    /// change is raised after that reload.
    /// </summary>
    public StrutturaRicettiva? StrutturaCorrente
    {
        get { return strutturacorrente; }
        set
        {
            var vecchio = strutturacorrente;
            strutturacorrente = value;
            if (strutturacorrente != null && strutturacorrente != vecchio && swcaricadati)
                CaricaDatiDisponibilita();
            OnPropertyChanged(nameof(StrutturaCorrente));
        }
    }

    ObservableCollection<DettaglioPrenotazione>? listadettaglioprenotazioni;
    public ObservableCollection<DettaglioPrenotazione>? ListaDettaglioPrenotazioni
    {
        get { return listadettaglioprenotazioni; }
        set
        {
            listadettaglioprenotazioni = value;
            OnPropertyChanged(nameof(ListaDettaglioPrenotazioni));
        }
    }
    ObservableCollection<DatoSerie> listadatiserie;
    public ObservableCollection<DatoSerie> ListaDatiSerie
    {
        get { return listadatiserie; }
        set
        {
            listadatiserie = value;
            OnPropertyChanged(nameof(ListaDatiSerie));
        }
    }

    ObservableCollection<DisponibilitaRisorse> listaaltrerisore;
    public ObservableCollection<DisponibilitaRisorse> ListaAltreRisore
    {
        get { return listaaltrerisore; }
        set
        {
            listaaltrerisore = value;
            OnPropertyChanged(nameof(ListaAltreRisore));
        }
    }

    ObservableCollection<Tipologierisorse> listatipologie;
    public ObservableCollection<Tipologierisorse> ListaTipologie
    {
        get { return listatipologie; }
        set
        {
            listatipologie = value;
            OnPropertyChanged(nameof(ListaTipologie));
        }
    }
    
    Tipologierisorse? tipologiacorrente;
    /// <summary>
    /// A null value or one whose Id is 0 is stored as null, and CaricaDatiDisponibilita then passes
    /// null as the type filter to the provider.
    /// </summary>
    public Tipologierisorse? TipologiaCorrente
    {
        get { return tipologiacorrente; }
        set
        {
            Tipologierisorse? tprecedente = value;
            if (tprecedente == null || tprecedente.Id == 0)
                tipologiacorrente = null;
            else
                tipologiacorrente = value;
            OnPropertyChanged(nameof(TipologiaCorrente));
        }
    }

    double dimensionefont;
    

    ObservableCollection<StrutturaRicettiva> listastrutture;
    public ObservableCollection<StrutturaRicettiva> ListaStrutture
    {
        get { return listastrutture; }
        set
        {
            listastrutture = value;
            OnPropertyChanged(nameof(ListaStrutture));
        }
    }


    ObservableCollection<Contratto> listacontratti;
    public ObservableCollection<Contratto> ListaContratti
    {
        get { return listacontratti; }
        set
        {
            listacontratti = value;
            OnPropertyChanged(nameof(ListaContratti));
        }
    }

    Contratto contrattocorrente;
    /// <summary>
    /// Redraws the booking view and raises the notification only when a different contract instance
    /// is set; assigning the current one does nothing.
    /// </summary>
    public Contratto ContrattoCorrente
    {
        get { return contrattocorrente; }
        set
        {
            var vecchio = contrattocorrente;
            contrattocorrente = value;
            if(contrattocorrente!=vecchio)
                {
                disegnaprenotazioni();
                OnPropertyChanged(nameof(ContrattoCorrente));
                }
        }
    }

    ObservableCollection<Risorsa> listarisorse;
    public ObservableCollection<Risorsa> ListaRisorse
    {
        get { return listarisorse; }
        set
        {
            listarisorse = value;
            OnPropertyChanged(nameof(ListaRisorse));
        }
    }

    ObservableCollection<Disponibilita.Model.Disponibilita> listadisponibilita;
    public ObservableCollection<Disponibilita.Model.Disponibilita> ListaDisponibilita
    {
        get { return listadisponibilita; }
        set
        {
            listadisponibilita = value;
            OnPropertyChanged(nameof(ListaDisponibilita));
        }
    }

    ObservableCollection<Allotment> listaallotment;
    public ObservableCollection<Allotment> ListaAllotment
    {
        get { return listaallotment; }
        set
        {
            listaallotment = value;
            OnPropertyChanged(nameof(ListaAllotment));
        }
    }

     ObservableCollection<DisponibilitaRisorse> listadiponibilitarisorse;
    public ObservableCollection<DisponibilitaRisorse> ListaDisponibilitaRisorse
    {
        get { return listadiponibilitarisorse; }
        set
        {
            listadiponibilitarisorse = value;
            OnPropertyChanged(nameof(ListaDisponibilitaRisorse));
        }
    }

    

    ObservableCollection<DisponibilitaTipologie> listadisponibilitatipologie;
    public ObservableCollection<DisponibilitaTipologie> ListaDisponibilitaTipologie
    {
        get { return listadisponibilitatipologie; }
        set
        {
            listadisponibilitatipologie = value;
            OnPropertyChanged(nameof(ListaDisponibilitaTipologie));
        }
    }

    ObservableCollection<DatoPrenotazione> listadatiprenotazioni;
    public ObservableCollection<DatoPrenotazione> ListaDatiPrenotazioni
    {
        get { return listadatiprenotazioni; }
        set
        {
            listadatiprenotazioni = value;
            OnPropertyChanged(nameof(ListaDatiPrenotazioni));
        }
    }

    double altezzacoefficiente;
    public double AltezzaCoefficiente
    {
        get { return altezzacoefficiente; }
        set
        {
            altezzacoefficiente = value;
            OnPropertyChanged(nameof(AltezzaCoefficiente));

        }
    }

    double larghezzacoefficiente;
    public double LarghezzaCoefficiente
    {
        get { return larghezzacoefficiente; }
        set
        {
            larghezzacoefficiente = value;
        }
    }
 
    

    int coefficientezoom;
    /// <summary>
    /// CoefficienteZoomChanged is raised before PropertyChanged, so its subscribers run first with
    /// the new value already stored.
    /// </summary>
    public int CoefficienteZoom
    {
        get { return coefficientezoom; }
        set
        {
            coefficientezoom = value;
            CoefficienteZoomChangedEvent.Invoke(this, new EventArgs());
            OnPropertyChanged(nameof(CoefficienteZoom));
        }
    }

    DisponibiltaProvider provider;
    DateTime datainizio;
    /// <summary>
    /// Reloads when the date actually changes and swcaricadati is on, then raises DataInizioChanged
    /// on every assignment, even an unchanged one. The constructor subscribes a handler before any
    /// date is set, so the delegate invoked here has a target.
    /// </summary>
    public DateTime DataInizio
    {
        get { return datainizio; }
        set
        {
            DateTime vecchio =datainizio;
            datainizio = value;
            if (datainizio != vecchio && swcaricadati)
                CaricaDatiDisponibilita();

            DataInizioChangedEvent.Invoke(this, new EventArgs());
            OnPropertyChanged(nameof(DataInizio));
        }
    }

    DateTime datainiziovenduto;
    public DateTime DataInizioVenduto
    {
        get { return datainiziovenduto; }
        set
        {
            datainiziovenduto = value;
            OnPropertyChanged(nameof(DataInizioVenduto));
        }
    }

    DateTime datafinevenduto;
    public DateTime DataFineVenduto
    {
        get { return datafinevenduto; }
        set
        {
            datafinevenduto = value;
            OnPropertyChanged(nameof(DataFineVenduto));
        }
    }

    DateTime? datariferimentovenduto;
    public DateTime? DataRiferimentoVenduto
    {
        get { return datariferimentovenduto; }
        set
        {
            datariferimentovenduto = value;
            OnPropertyChanged(nameof(DataRiferimentoVenduto));
        }
    }

    bool swescludicancellate;
    public bool swEscludiCancellate
    {
        get { return swescludicancellate; }
        set
        {
            swescludicancellate = value;
            OnPropertyChanged(nameof(swEscludiCancellate));
        }
    }

    /// <summary>
    /// Custom accessors keep the handlers in private delegates so the setters can invoke them
    /// directly.
    /// </summary>
    EventHandler<EventArgs> DataInizioChangedEvent;
    public event EventHandler<EventArgs> DataInizioChanged
    {
        add {DataInizioChangedEvent += value;}
        remove { DataInizioChangedEvent -= value; }
    }

    EventHandler<EventArgs> CoefficienteZoomChangedEvent;
    public event EventHandler<EventArgs> CoefficienteZoomChanged
    {
        add { CoefficienteZoomChangedEvent += value; }
        remove { CoefficienteZoomChangedEvent -= value; }
    }
    private void PlanningVVM_CoefficienteZoomChanged(object? sender, EventArgs e)
    {
            
    }

    Disponibilita.ControlliDisponibilita.CalendarioDisponibilita uccalendario;

    public CalendarioDisponibilita UCCalendario
    {
        get { return uccalendario; }
        set {uccalendario= value; }
    }

    public Obvitix DatiGenerali
    {
        get { return datigenerali; }
        set {  datigenerali = value;
            OnPropertyChanged(nameof(DatiGenerali));
        }
    }
    Disponibilita.Model.DatoPrenotazione datototale;
    public DatoPrenotazione DatoTotale
    {
        get { return datototale; }set { datototale = value;
            OnPropertyChanged(nameof(DatoTotale));
        }
    }
   /// <summary>
   /// Order matters: CaricaDatiIniziali runs before any list is read from the provider, and
   /// ListaStrutture must hold at least one entry for First to succeed. The starting structure is
   /// the first in the list unless InfoGlobali names a non-zero Id that is present. Because
   /// swcaricadati is still false, no data is loaded here, and view 1 is selected without a redraw.
   /// </summary>
   public DisponibilitaVVM(DisponibiltaProvider provider )
    {
        this.provider = provider;
        DataInizioChanged += DisponibilitaVVM_DataInizioChanged;
        provider.CaricaDatiIniziali();
        ListaTipologie = provider.GetListatipologie();
        ListaStrutture = provider.GetListaStrutture();
        // For this licence value an extra structure with Id 9999 and an empty closure list is
        // appended after the provider's structures.
        if(Libreria.InfoGlobali.LicenzaUso=="792")
            ListaStrutture.Add (new StrutturaRicettiva() { 
            Id=9999, Descrizione="TUTTE", ListaChiusure=new ObservableCollection<Strutturericettivechiusure>() });
        ListaContratti= provider.GetContratti();
        StrutturaCorrente=ListaStrutture.First();
        if (!FunzioniNumeriche.IsNullOrZero (Libreria.InfoGlobali.IdStrutturaRicettivaCorrente) 
            && ListaStrutture.FirstOrDefault(x=>x.Id==Libreria.InfoGlobali.IdStrutturaRicettivaCorrente)!=null)
        {
            StrutturaCorrente=ListaStrutture.First (x=>x.Id==Libreria.InfoGlobali.IdStrutturaRicettivaCorrente);
        }
        if((Libreria.InfoGlobali.LicenzaUso=="787" && Libreria.InfoGlobali.CodiceUtente.ToUpper() =="XYZ") || Libreria.InfoGlobali.LicenzaUso=="92" || Libreria.InfoGlobali.LicenzaUso=="890")
        {
            swordinetipologia=false;
            swriducidettaglioallotment=false;
        }
        ListaTipoVisualizzazione = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
        ListaTipoVisualizzazione.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 1, Descrizione = "Disponibilità" });
        ListaTipoVisualizzazione.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 2, Descrizione = "Prenotazioni Camere" });
        ListaTipoVisualizzazione.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 3, Descrizione = "Prenotazioni Posti Letto" });
        ListaTipoVisualizzazione.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 4, Descrizione = "Disponibilità nettizzata" });
        ListaTipoVisualizzazione.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 5, Descrizione = "Venduto" });
        ContrattiVisible = Visibility.Collapsed;
        TipoVisualizzazione = ListaTipoVisualizzazione.First(x=>x.Id==1);
    }

    private void DisponibilitaVVM_DataInizioChanged(object? sender, EventArgs e)
    {
        
    }

  
    /// <summary>
    /// Requires StrutturaCorrente, TipoVisualizzazione, usercontrol and UCCalendario to be set. For
    /// views other than 5 it loads the provider from DataInizio for the current structure and
    /// optional type, then copies each provider list into its bound property. Every path ends with
    /// a redraw.
    /// </summary>
    public void CaricaDatiDisponibilita()
    {
            // View 5 loads only the sold data for bridator own date range, leaving the availability
            // lists from the previous load untouched.
            if (TipoVisualizzazione.Id == 5)
            {
                ListaTipologieVenduto = provider.CaricaVenduto(StrutturaCorrente.Id, DataInizioVenduto, DataFineVenduto, DataRiferimentoVenduto, swEscludiCancellate);
            }
            else
            {
                // The provider is filled first; the Get calls that follow read what this call
                // produced.
                provider.CaricaDatiDisponibilita(DataInizio, StrutturaCorrente.Id, TipologiaCorrente != null ? TipologiaCorrente.Id : null);
                ListaDisponibilita = provider.GetListaDisponibilita();
                ListaDisponibilitaTipologie = provider.GetListaDisponibilitaTipologie();
                ListaAllotment = provider.GetListaAllotment();
                ListaDatiSerie = provider.GetDatiSerie();
                ListaDatiPrenotazioni = provider.GetDatiPrenotazioni();
                ListaAltreRisore = provider.GetListaAltreRisorse();
                // View 4 nets the availability: for each non-channel allotment day with rooms, the
                // matching type-and-date entry is reduced in place. Example: 10 available rooms of
                // a type on a date and an allotment of 3 give 7. A day with no matching entry is
                // skipped.
                if (TipoVisualizzazione.Id == 4)
                {

                    foreach (var itema in ListaAllotment.Where(x => x.swChannel == false))
                    {
                        foreach (var itemda in itema.Dati)
                        {
                            if (itemda.NumeroCamere > 0)
                            {
                                var itemdispo = ListaDisponibilitaTipologie.FirstOrDefault(x => x.Tipologia.Id == itema.IdTipologia && x.Data == itemda.Data);
                                if (itemdispo != null)
                                {
                                    itemdispo.NumeroCamere -= FunzioniNumeriche.ToInt(itemda.NumeroCamere);
                                }

                            }


                        }
                    }
                }
            }
            // The user control is reloaded on the first display, or again when bridator central panel
            // has been hidden. Otherwise only the calendar is redrawn.
            if (!swVisualizzato || (swVisualizzato && usercontrol.stkCentrale.Visibility != Visibility.Visible))
            {
                swVisualizzato = true;
                usercontrol.Ricarica();
            }
            // The redraw runs on both branches, after the user control reload whenever one
            // happened.
            ridisegnadisponibilita();
    }

    

    /// <summary>
    /// Restores the calendar header and the 150-wide side column that disegnavenduto collapses. It
    /// then picks the drawing by view: 1 and 4 draw availability, 5 draws sold data, and any other
    /// Id, such as 2 or 3, draws bookings.
    /// </summary>
    private void ridisegnadisponibilita()
    { swVisualizzato = true;
        UCCalendario.stkIntestazione.Visibility = Visibility.Visible;
           UCCalendario.Laterale.Width = 150;
           if (TipoVisualizzazione.Id==1 || TipoVisualizzazione.Id == 4)
               disegnadisponibilita();
           else if (TipoVisualizzazione.Id == 5)
               disegnavenduto();
           else
               disegnaprenotazioni();
   }

    /// <summary>
    /// Replaces the calendar content with a header, one container per type and a final total
    /// container. Each container shows the quantity, the current and previous occupancy percentages
    /// and a tree built from the type's Processes entries.
    /// </summary>
    private void disegnavenduto()
    {
        if (ListaTipologieVenduto == null) return;

        UCCalendario.stkVisualizzazione.Children.Clear();
        TestataDatiVenduto uctestata = new TestataDatiVenduto(this);
        UCCalendario.stkVisualizzazione.Children.Add(uctestata);

        int quantitatotale = 0;
        int occupate = 0;
        int quantitatotaleprecedente = 0;
        int occupateprecedente = 0;
        foreach (var item in ListaTipologieVenduto)
        {

            
                
                ContenitoreDatiVenduto uc = new ContenitoreDatiVenduto();
                uc.CodiceTipologia.Text = item.CodiceTipologia;
                uc.DescrizioneTipologia.Text = item.DescrizioneTipologia;
                uc.Quantita.Text = item.Quantita.ToString();
                var tipologiaok = ListaTipologie.FirstOrDefault(x => x.Id == item.IdTipologia);
                // Only types found in ListaTipologie and not flagged for overbooking add to the
                // quantity totals. A type missing from ListaTipologie is still drawn but is not
                // counted.
                if (tipologiaok != null && (tipologiaok.swOverbooking == null || tipologiaok.swOverbooking == false))
                {
                    quantitatotale = quantitatotale + item.Quantita;
                    quantitatotaleprecedente = quantitatotaleprecedente + item.QuantitaPrecedente;
                }
                // The first Processes entry supplies the occupied count. Example: QuantitaCorrente
                // 30 over Quantita 40 gives 30*100/40 = 75. The count adds to occupate for every
                // type with entries and a non-zero Quantita, whatever its overbooking flag. With
                // Quantita 0 the item keeps its earlier Occupazione.
                if (item.Processes.Count() > 0 && item.Quantita != 0)
                {
                    int qca = item.Processes[0].QuantitaCorrente;
                    occupate += qca;
                    item.Occupazione = (decimal)qca * 100 / item.Quantita;
                }
                // Same rule for the previous year, guarded by a non-zero QuantitaPrecedente, so
                // each of the two figures can be computed or skipped on bridator own.
                if (item.Processes.Count() > 0 && item.QuantitaPrecedente != 0)
                {
                    int qpr = item.Processes[0].QuantitaPrecedente;
                    occupateprecedente += qpr;
                    item.OccupazionePrecedente = (decimal)qpr * 100 / item.QuantitaPrecedente;
                }
                // The ##0.00 format keeps at least one integer digit and two decimals, so 75 shows
                // as 75.00 and 0.5 as 0.50.
                uc.Occupazione.Text = item.Occupazione.ToString("##0.00");
                uc.OccupazioneAP.Text = item.OccupazionePrecedente.ToString("##0.00");
                // Each level-0 entry receives every level-1 entry as a child, not only those of
                // its own channel. Each level-1 node then receives the level-2 entries that share
                // its IdCanale.
                foreach (var itemd in item.Processes.Where(x => x.Livello == 0))
                {
                    var itemtr = CreaTreeViewItem(itemd);
                    uc.treeView.Items.Add(itemtr);
                    foreach (var itemd1 in item.Processes.Where(x => x.Livello == 1))
                    {
                        var itemtr1 = CreaTreeViewItem(itemd1);
                        itemtr.Items.Add(itemtr1);
                        foreach (var itemd2 in item.Processes.Where(x => x.Livello == 2 && x.IdCanale == itemd1.IdCanale))
                        {
                            var itemtr2 = CreaTreeViewItem(itemd2);
                            itemtr1.Items.Add(itemtr2);
                        }
                    }

                }
          
            UCCalendario.stkVisualizzazione.Children.Add(uc);
        }

            decimal occuptot = 0;
            decimal occupprec = 0;
            // When a counted quantity is 0 the matching percentage stays 0 instead of dividing by
            // zero.
            if (quantitatotale != 0)
                occuptot = (decimal)occupate * 100 / quantitatotale;
            if (quantitatotaleprecedente != 0)
                occupprec = (decimal)occupateprecedente * 100 / quantitatotaleprecedente;
            ContenitoreDatiVenduto Ctotale = new ContenitoreDatiVenduto();
            Ctotale.DescrizioneTipologia.Text = "TOTALE COMPLESSIVO";
            Ctotale.Quantita.Text = quantitatotale.ToString();
            Ctotale.Occupazione.Text = occuptot.ToString("##0.00");
            Ctotale.OccupazioneAP.Text = occupprec.ToString("##0.00");
            // Serves only as a collector for the merged entries and is not added to
            // ListaTipologieVenduto.
            DatoVenduto itemt = new DatoVenduto();
            // Builds one combined DatoVenduto by merging every type's entries that share Livello,
            // IdCanale and IdSoggetto, summing current and previous quantities. The first entry
            // seen for a key supplies bridator description.
            foreach (var item in ListaTipologieVenduto)
            {
                foreach (var itemd in item.Processes)
                {
                var itempo = itemt.Processes.FirstOrDefault(x => x.Livello == itemd.Livello && x.IdCanale==itemd.IdCanale && x.IdSoggetto == itemd.IdSoggetto);
                if (itempo == null)
                {
                    itempo = new DatoVendutoDettaglio();
                    itempo.Livello = itemd.Livello;
                    itempo.IdCanale = itemd.IdCanale;
                    itempo.IdSoggetto = itemd.IdSoggetto;
                    itempo.DescrizioneSoggetto = itemd.DescrizioneSoggetto;
                    itemt.Processes.Add(itempo);
                }
                itempo.QuantitaCorrente = itempo.QuantitaCorrente + itemd.QuantitaCorrente;
                itempo.QuantitaPrecedente = itempo.QuantitaPrecedente + itemd.QuantitaPrecedente;
            }

            }
        
           
            // The total tree follows the same nesting rule as the per-type trees above.
            foreach (var itemd in itemt.Processes.Where(x => x.Livello == 0))
            {
                var itemtr = CreaTreeViewItem(itemd);
                Ctotale.treeView.Items.Add(itemtr);
                foreach (var itemd1 in itemt.Processes.Where(x => x.Livello == 1))
                {
                    var itemtr1 = CreaTreeViewItem(itemd1);
                    itemtr.Items.Add(itemtr1);
                    foreach (var itemd2 in itemt.Processes.Where(x => x.Livello == 2 && x.IdCanale == itemd1.IdCanale))
                    {
                        var itemtr2 = CreaTreeViewItem(itemd2);
                        itemtr1.Items.Add(itemtr2);
                    }
                }

            }

            UCCalendario.stkVisualizzazione.Children.Add(Ctotale);
        
        // The sold view has no date header or side column; ridisegnadisponibilita restores both on
        // the next redraw of any view.
        UCCalendario.stkIntestazione.Visibility = Visibility.Collapsed;
        UCCalendario.Laterale.Width = 0;
        UCCalendario.HorizontalAlignment = System.Windows.HorizontalAlignment.Left;
        UCCalendario.VerticalAlignment = System.Windows.VerticalAlignment.Top;
        


    }
    
}
