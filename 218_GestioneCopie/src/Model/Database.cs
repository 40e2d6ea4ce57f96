/*
 * Mutable model of one database entry with selection, compression, completion, progress, size and
 * date state. The setters for these store the value and then raise PropertyChanged with the
 * property's name, so bound views refresh. Nome, NomeCompletoPatch, LicenzaUso and NomeCliente are
 * auto-properties and do not notify.
 */
using System;
using System.ComponentModel;

namespace GestioneCopie.Model;

public class Database : INotifyPropertyChanged
{
    bool selezionato;
    bool compresso;
    bool? completato;
    byte? percentuale;
    byte? percentualeftp;
    byte? percentualezip;
    int dimensione;
    DateTime data;
    public string Nome { get; set; }
    public bool Selezionato { get => selezionato; set { selezionato = value; OnPropertyChanged("Selezionato"); } }
    public bool Compresso { get => compresso; set { compresso = value; OnPropertyChanged("Compresso"); } }
    public bool? Completato { get => completato; set { completato = value; OnPropertyChanged("Completato"); } }
    /// <summary>
    /// Nullable bytes, so null stays distinct from 0; no setter clamps values to 0..100.
    /// </summary>
    public byte? Percentuale { get => percentuale; set { percentuale = value; OnPropertyChanged("Percentuale"); } }
    public byte? PercentualeFtp { get => percentualeftp; set { percentualeftp = value; OnPropertyChanged("PercentualeFtp"); } }
    public byte? PercentualeZip { get => percentualezip; set { percentualezip = value; OnPropertyChanged("PercentualeZip"); } }
    public int Dimensione { get => dimensione; set { dimensione = value; OnPropertyChanged("Dimensione"); } }
    public DateTime Data { get => data; set { data = value; OnPropertyChanged("Data"); } }
    public string NomeCompletoPatch { get; set; }
    public string LicenzaUso { get; set; }
    public string NomeCliente { get; set; }
    public int CodiceHash { get; private set; }

    /// <summary>
    /// Starts with an empty handler, so raising the event always has a target.
    /// </summary>
    public event PropertyChangedEventHandler PropertyChanged = delegate { };
    
    public Database()
    {
        // Read once from the default object hash and never reassigned, so it stays fixed.
        CodiceHash = GetHashCode();
    }

    protected void OnPropertyChanged(string propertyName)
    {
        if (PropertyChanged != null)
            PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
    }
}
