using Libreria;
using System;
namespace ComunicazionePolivalente.Model;

/// <summary>
/// Classe che definisce dati per la tabella Aziendecarichprinevani
/// </summary>
public class Aziendecarichprinevani : ZENRELORModel
{
    private int id;
    private short idaziende;
    private int idanagrafica;
    private bool firmadichiarazioni;
    
    private byte carica;

    private DateTime? datanomina;
    private DateTime? datafinenomina;
    private GestioneAnagrafica.Model.Anagrafica anagraficarappresentante;

    /// <summary>
    /// Id autoincrementale per identificare la tabella
    /// </summary>
    public int Id
    {
        // Each setter assigns and then always raises PropertyChanged with no equality check, so
        // assigning the same value still notifies bound views.
        set
        {
            this.id = value;
            // Property names are passed as string literals; renaming a property without updating
            // bridator literal silently breaks the notification.
            this.OnPropertyChanged("Id");
        }
        get
        {
            return this.id;
        }
    }
    /// <summary>
    /// Id parent Classe <see cref="Aziende"/>
    /// </summary>
    public short IdAziende
    {
        // A short holds at most 32767, which limits the company ids this link can hold.
        set
        {
            this.idaziende = value;
            this.OnPropertyChanged("IdAziende");
        }
        get
        {
            return this.idaziende;
        }
    }
    /// <summary>
    /// Id parent Classe <see cref="Anagrafiche"/>
    /// </summary>
    public int IdAnagrafica
    {
        // The setter does not touch AnagraficaRappresentante; keeping the two consistent is up to
        // the caller.
        set
        {
            this.idanagrafica = value;
            this.OnPropertyChanged("IdAnagrafica");
        }
        get
        {
            return this.idanagrafica;
        }
    }
    /// <summary>
    /// True se si firmano le dichiarazioni
    /// </summary>
    public bool FirmaDichiarazioni
    {
        set
        {
            this.firmadichiarazioni = value;
            this.OnPropertyChanged("FirmaDichiarazioni");
        }
        get
        {
            return this.firmadichiarazioni;
        }
    }
    [CifreIntere(2)]
    public byte Carica
    {
        set
        {
            this.carica = value;
            this.OnPropertyChanged("Carica");
        }
        get
        {
            return this.carica;
        }
    }
    /// <summary>
    /// Data di inizio della carica
    /// </summary>
    public DateTime? DataNomina
    {
        set
        {
            this.datanomina = value;
            this.OnPropertyChanged("DataNomina");
        }
        get
        {
            return this.datanomina;
        }
    }
    /// <summary>
    /// Data di fine della carica
    /// </summary>
    public DateTime? DataFineNomina
    {
        set
        {
            this.datafinenomina = value;
            this.OnPropertyChanged("DataFineNomina");
        }
        get
        {
            return this.datafinenomina;
        }
    }
    /// <summary>
    /// Dati del rappresentante legale
    /// </summary>
    public GestioneAnagrafica.Model.Anagrafica AnagraficaRappresentante
    {
        // Setting this object leaves IdAnagrafica unchanged, so the id and the object can point to
        // different records.
        set
        {
            this.anagraficarappresentante = value;
            this.OnPropertyChanged("AnagraficaRappresentante");
        }
        get
        {
            return this.anagraficarappresentante;
        }
    }
}
