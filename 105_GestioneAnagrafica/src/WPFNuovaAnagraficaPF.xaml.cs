/*
 * Window for entering or editing a person's registry record. The parameterless constructor starts
 * a blank Anagrafica with TipoSoggetto "09", and the other constructor takes an existing record.
 * Both then call PreparaDati, which loads lookup lists from GestoreTabelle and
 * RicercaComuneProvider, binds the record to the UCAnagraficaPF user control and fills its combo
 * boxes. Aggiorna stores the record through GestioneAnagraficaProvider.PutAnagrafica and closes
 * with DialogResult true, while Esci just closes.
 */
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria.GestioneTabelle;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;





namespace GestioneAnagrafica;

/// <summary>
/// Logica di interazione per WPFNuovaAnagraficaPF.xaml
/// </summary>
public partial class WPFNuovaAnagraficaPF : Window, INotifyPropertyChanged
{

    private Anagrafica anagraficacorrente;
    public Anagrafica AnagraficaCorrente
    {
        get
        {
            return anagraficacorrente;
        }
        set
        {
            anagraficacorrente = value;
            OnPropertyChanged("AnagraficaCorrente");
        }
    }

    private ObservableCollection<Tabelle> listacolori;
    public ObservableCollection<Tabelle> ListaColori
    {
        get
        {
            return listacolori;
        }
        set
        {
            listacolori = value;
            OnPropertyChanged("ListaColori");
        }
    }

    private Tabelle colorehtl;
    public Tabelle ColoreHtl
    {
        get
        {
            return colorehtl;
        }
        set
        {
            colorehtl = value;
            OnPropertyChanged("ColoreHtl");
        }
    }

    /// <summary>
    /// ListaSesso, ListaTipoSoggetto and ListaTipiIndirizzi are plain auto-properties that raise no
    /// PropertyChanged. Bindings therefore only see them if they are assigned before DataContext is
    /// set in PreparaDati.
    /// </summary>
    public ObservableCollection<Tabelle> ListaSesso
    {
        get;
        set;
    }
    public ObservableCollection<Tabelle> ListaTipoSoggetto
    {
        get;
        set;
    }
    public ObservableCollection<Tabelle> ListaTipiIndirizzi
    {
        get;
        set;
    }
    public UCNuovoCliforHotel UNCH;

    public WPFNuovaAnagraficaPF()
    {
        InitializeComponent();
        AnagraficaCorrente = new Anagrafica();
        AnagraficaCorrente.TipoSoggetto = "09";
        PreparaDati();
    }

    /// <summary>
    /// Must run after InitializeComponent, which creates the user control and bridator combo boxes, and
    /// after AnagraficaCorrente is set. The control's DataContext receives the record object here,
    /// so assigning AnagraficaCorrente later does not rebind the control.
    /// </summary>
    private void PreparaDati()
    {
        ListaSesso = GestoreTabelle.GetTabelle("SESSO");
        ListaTipoSoggetto = GestoreTabelle.GetTabelle(6);
        ListaTipiIndirizzi = GestoreTabelle.GetTabelle(8, ValoreNullo.Blank);
        // The window binds to itself, while the user control below gets the record as its own
        // DataContext.
        DataContext = this;
        UCAnagraficaPF.DataContext = AnagraficaCorrente;
        UCAnagraficaPF.CmbSesso.ItemsSource = ListaSesso;
        UCAnagraficaPF.CmbTipiIndirizzi.ItemsSource = ListaTipiIndirizzi;
        UCAnagraficaPF.CmbComuniNascita.ItemsSource = RicercaComuneProvider.ListaComuniNascita;
        UCAnagraficaPF.CmbComuniResidenza.ItemsSource = RicercaComuneProvider.ListaComuni;
        UCAnagraficaPF.CmbCittadinanza.ItemsSource = RicercaComuneProvider.GetNazioni();

 
        // Starts entry on the surname field once the control is bound.
        UCAnagraficaPF.TxtCognome.Focus();

    }
    public WPFNuovaAnagraficaPF(Anagrafica item)
    {
        InitializeComponent();
        // The passed record is edited in place, so bridator changes reach the caller's object even if
        // the window is left without saving.
        AnagraficaCorrente = item;
        PreparaDati();
    }

    public event PropertyChangedEventHandler PropertyChanged;
    protected void OnPropertyChanged(string propertyName)
    {
        // Raises the event only when a handler is attached; with no subscribers the call does
        // nothing.
        if (PropertyChanged is not null)
            PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
    }
    private void btnEsci_Click(object sender, RoutedEventArgs e)
    {
        Close();
    }

    private void btnAggiorna_Click(object sender, RoutedEventArgs e)
    {
        GestioneAnagraficaProvider.PutAnagrafica(AnagraficaCorrente);
        // Setting DialogResult to true closes the window, and a ShowDialog caller sees this as a
        // save; Esci closes without setting it.
        DialogResult = true;
    }
}
