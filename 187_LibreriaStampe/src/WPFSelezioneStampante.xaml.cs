/*
 * Printer selection dialog. It lists the installed printers sorted by name, preselects the default
 * printer and sets one copy. OK closes it with DialogResult true only once a printer name has been
 * chosen.
 */
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing.Printing;
using System.Linq;
using System.Windows;
using Libreria;

namespace LibreriaStampe;

public partial class WPFSelezioneStampante : Window
{
    private bool swanteprima;
    public ObservableCollection<string> ListaStampanti { get; set; }
    public short NumeroCopie { get; set; }

    public string NomeStampante
    {
        get => nomestampante;
        set
        {
            nomestampante = value;
            OnPropertyChanged("NomeStampante");
        }
    }

    private string nomestampante = Stampante.CercaStampanteDefault();

    public bool swAnteprima
    {
        get => swanteprima;
        set
        {
            swanteprima = value;
            OnPropertyChanged("swAnteprima");
        }
    }

    /// <summary>
    /// Starts with an empty handler so the event can be raised even when nothing has subscribed.
    /// </summary>
    public event PropertyChangedEventHandler PropertyChanged = delegate { };

    public void OnPropertyChanged(string propertyName)
    {
        if (PropertyChanged != null)
            PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
    }

    public WPFSelezioneStampante()
    {
        InitializeComponent();
        ListaStampanti = new ObservableCollection<string>();
        for (var counter = 0; counter < PrinterSettings.InstalledPrinters.Count; counter += 1)
            ListaStampanti.Add(PrinterSettings.InstalledPrinters[counter]);
        // Replaces the list with a sorted copy before DataContext is set. ListaStampanti raises no
        // change notification, so bindings only ever see the sorted list.
        ListaStampanti = new ObservableCollection<string>(
            ListaStampanti.OrderBy(x => x));
        NumeroCopie = 1;
        // The window binds to itself, so NomeStampante and swAnteprima notify the view, while
        // NumeroCopie does not.
        DataContext = this;
    }

    private void Window_Loaded(object sender, RoutedEventArgs e)
    {
        cmbStampante.Focus();
    }

    private void btnOk_Click(object sender, RoutedEventArgs e)
    {
        // An empty selection keeps the dialog open, and a caller that reads DialogResult gets no
        // result.
        if(string.IsNullOrEmpty(NomeStampante)) return;
        DialogResult = true;
        Close();
    }
}
