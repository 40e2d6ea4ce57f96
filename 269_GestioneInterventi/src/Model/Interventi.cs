/*
 * Notifying model for one intervention: its id, the request id, date, text (LunghezzaMax 500) and
 * operator code. Each setter stores the value and then calls the inherited OnPropertyChanged with
 * the property's name, so bound views refresh. Assistenza keeps these objects in ListaInterventi.
 * Unlike Assistenza, this class has no validation indexer and no derived display properties.
 */
using System;
using Libreria;

namespace GestioneInterventi.Model;

public class Interventi:ZENRELORModel
{
    int id;
    int idassistenza;
    /// <summary>
    /// DataIntervento is not nullable, so an intervention whose date was never set holds
    /// DateTime.MinValue.
    /// </summary>
    DateTime dataintervento;
    string descrizione;
    string siglaoperatore;

    public int Id
    {
        get
        {
            return id;
        }
        set
        {
            id = value;
            OnPropertyChanged("Id");
        }
    }
    public int IdAssistenza
    {
        get
        {
            return idassistenza;
        }
        set
        {
            idassistenza = value;
            OnPropertyChanged("IdAssistenza");
        }
    }
    public DateTime DataIntervento
    {
        get
        {
            return dataintervento;
        }
        set
        {
            dataintervento = value;
            OnPropertyChanged("DataIntervento");
        }
    }
    [LunghezzaMax(500)]
    public string Descrizione
    {
        get
        {
            return descrizione;
        }
        set
        {
            descrizione = value;
            OnPropertyChanged("Descrizione");
        }
    }
    public string SiglaOperatore
    {
        get
        {
            return siglaoperatore;
        }
        set
        {
            siglaoperatore = value;
            OnPropertyChanged("SiglaOperatore");
        }
    }
}
