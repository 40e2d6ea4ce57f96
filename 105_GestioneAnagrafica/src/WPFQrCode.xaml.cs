/*
 * Fills a registry record from QR code JSON, in one of two modes chosen by
 * Libreria.Varie.controlloattivazionemodulo(103). With that module off, Window_TextInput collects
 * typed text until a carriage return, and VisualizzaDati remaps characters and deserialises the
 * text into Dati. With it on, matching JSON files in the FTP folder "qrcode" are listed, and
 * VediQrCodeFtp downloads and parses the one at indiceqrcode; the back and forward buttons move
 * between them. Aggiorna copies Dati into Anagrafica and, in FTP mode, deletes the shown file.
 */
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Newtonsoft.Json;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.IO;
using System.Linq;
using System.Windows;
using System.Windows.Input;

namespace GestioneAnagrafica;

/// <summary>
/// Logica di interazione per WPFQrCode.xaml
/// </summary>
public partial class WPFQrCode : Window, INotifyPropertyChanged
{
    /// <summary>
    /// While true, Window_TextInput collects characters and Aggiorna does nothing; VisualizzaDati
    /// clears it once there is text to parse.
    /// </summary>
    public bool swAttivo
    {
        get; set;
    } = false;

    public string valoreQrCode
    {
        get; set;
    }

    public anagQrCode Dati
    {
        get
        {
            return dati;
        }
        set
        {
            dati = value;
            OnPropertyChanged("Dati");
        }
    }
    public Visibility VisibilitaSpostamento
    {
        get
        {
            return visibilitaspostamento;
        }
        set
        {
            visibilitaspostamento = value;
            OnPropertyChanged("VisibilitaSpostamento");
        }
    }

    public Anagrafica Anagrafica { get; set; }


    public WPFQrCode()
    {
        InitializeComponent();
        DataContext = this;
        WindowStartupLocation = WindowStartupLocation.CenterScreen;
    }

    Cursor cursoreprecedente;


    public void OnPropertyChanged(string propertyName)
    {
        if (PropertyChanged is not null)
            PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
    }

    private void btnEsci_Click(object sender, RoutedEventArgs e)
    {
        DialogResult = false;
        Close();
    }

    private anagQrCode dati;
    private void btnAggiorna_Click(object sender, RoutedEventArgs e)
    {
        // Nothing is applied until a code has been parsed and input collection has ended.
        if (Dati == null) return;
        if (swAttivo) return;
        if (Anagrafica != null)
        {
            Anagrafica.RagionprineVane = FunzioniStringhe.SubString(Dati.anag.denom, 0, 60);
            Anagrafica.CodiceFiscale = Dati.anag.cf;
            Anagrafica.PartitaIva = Dati.anag.piva;
            Anagrafica.CapLegale = Dati.anag.domFisc.cap;
            // The municipality is matched by exact description; with no match, ComuneLegale keeps
            // its previous value.
            var c = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.Descrizione == Dati.anag.domFisc.com);
            if (c != null)
                Anagrafica.ComuneLegale = c.CodiceCatastale;
            Anagrafica.IndirizzoLegale = FunzioniStringhe.SubString(Dati.anag.domFisc.ind, 0, 35);
            // The code "0000000" clears FECodiceUfficioPA rather than being stored, and an empty
            // PEC leaves the existing address unchanged.
            if (Dati.SDI.cod != "0000000")
                Anagrafica.FECodiceUfficioPA = Dati.SDI.cod;
            else
                Anagrafica.FECodiceUfficioPA = string.Empty;
            if (!string.IsNullOrEmpty(Dati.SDI.pec))
                Anagrafica.IndirizzoEmailPEC = Dati.SDI.pec;
        }

        if (Libreria.Varie.controlloattivazionemodulo(103))
        {
            GestioneFtp gestioneftp = new GestioneFtp();
            gestioneftp.CancellaFtp("qrcode", listaqrcode[indiceqrcode]);
        } 
        DialogResult = true;
    }

    private void Window_TextInput(object sender, TextCompositionEventArgs e)
    {
        if (!swAttivo)
            return;
        // A carriage return ends the code: the cursor is restored and the collected text is
        // parsed.
        if (e.Text == '\r'.ToString())
        {
            Mouse.OverrideCursor = cursoreprecedente;
            VisualizzaDati();
        }
        else
        {
            valoreQrCode = valoreQrCode + e.Text;
            // The first character received switches the wait cursor to the pen cursor, so the
            // change shows that input has started.
            if (Mouse.OverrideCursor == Cursors.Wait)
                Mouse.OverrideCursor = Cursors.Pen;
        }

    }

    private void VisualizzaDati()
    {
        if (string.IsNullOrEmpty(valoreQrCode))
            return;
        // Clearing swAttivo stops further text collection; an empty value returns before this line
        // and keeps waiting.
        swAttivo = false;
        if (!Libreria.Varie.controlloattivazionemodulo(103))
        {
            // Typed characters are mapped to JSON punctuation. A literal quote becomes @ first, so
            // the quotes produced later by the ° replacement are kept. Example: é°a°ç°b°* becomes
            // {"a":"b"}.
            valoreQrCode = valoreQrCode.Replace('"' + string.Empty, "@");
            valoreQrCode = valoreQrCode.Replace("È", '{' + string.Empty);
            valoreQrCode = valoreQrCode.Replace("é", '{' + string.Empty);
            valoreQrCode = valoreQrCode.Replace("°", '"' + string.Empty);
            valoreQrCode = valoreQrCode.Replace("ç", ':' + string.Empty);
            valoreQrCode = valoreQrCode.Replace("*", '}' + string.Empty);
            valoreQrCode = valoreQrCode.Replace("'", '-' + string.Empty);
            valoreQrCode = valoreQrCode.Replace("^", '+' + string.Empty);
        }


        Dati = JsonConvert.DeserializeObject<anagQrCode>(valoreQrCode);
    }

    private List<string> listaqrcode { get; set; }
    private int indiceqrcode { get; set; }
    private Visibility visibilitaspostamento = Visibility.Hidden;

    public event PropertyChangedEventHandler PropertyChanged = delegate { };
    
    private void Window_Loaded(object sender, RoutedEventArgs e)
    {
        if (!Libreria.Varie.controlloattivazionemodulo(103))
        {
            var cursoreprecedente = Mouse.OverrideCursor;
            Mouse.OverrideCursor = Cursors.Wait;
            swAttivo = true;
        }
        else
        {
            listaqrcode = new List<string>();
            GestioneFtp gestioneFtp = new GestioneFtp();
            // A null list closes the dialog with DialogResult false. Otherwise only files named
            // with the licence number followed by a dot are kept, and the navigation buttons
            // appear when more than one matches.
            string[] elenco = gestioneFtp.GetFileList("qrcode", "json");
            if (elenco != null)
            {
                foreach (var nomefile in elenco)
                    if (nomefile.StartsWith(InfoGlobali.LicenzaUso + "."))
                        listaqrcode.Add(nomefile);
                if (listaqrcode.Count() > 1)
                    VisibilitaSpostamento = Visibility.Visible;
                indiceqrcode = 0;
                VediQrCodeFtp();
            }
            else
            {
                DialogResult = false;
                Close();
            }
        }

    }

    private void VediQrCodeFtp()
    {
        GestioneFtp gestioneFtp = new GestioneFtp();
        gestioneFtp.ScaricoFtp("qrcode", listaqrcode[indiceqrcode]);
        // After the download, the file is read from the DNRCOPIETEMP folder of the UNC path built
        // from InfoGlobali.NomeServer and NomeCartellaCondivisa.
        string path = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\DNRCOPIETEMP\\" + listaqrcode[indiceqrcode];
        StreamReader sw = new StreamReader(path);
        valoreQrCode = sw.ReadToEnd();
        sw.Close();
        VisualizzaDati();
    }

    private void BtnIndietro_Click(object sender, RoutedEventArgs e)
    {
        // indiceqrcode stays between 0 and the last index; at either end the buttons do nothing.
        if (indiceqrcode == 0)
            return;
        indiceqrcode--;
        VediQrCodeFtp();
    }

    private void BtnAvanti_Click(object sender, RoutedEventArgs e)
    {
        if (indiceqrcode == listaqrcode.Count() - 1)
            return;
        indiceqrcode++;
        VediQrCodeFtp();
    }

}
