/*
 * Bindable pair of an Id and a GestioneAnagrafica Anagrafica. Replacing the Anagrafica object
 * raises a notification, but changes inside that object are not reported by Studio.
 */
using Libreria;
using GestioneAnagrafica.Model;

namespace AutoliquidazioneInail.Model;

public class Studio : ZENRELORModel
{
    private int id;
    public int Id
    {
        get { return id; }
        set
        {
            id = value;
            OnPropertyChanged(propertyName: "Id");
        }
    }
    private GestioneAnagrafica.Model.Anagrafica anagrafica;
    public GestioneAnagrafica.Model.Anagrafica Anagrafica
    {
        get { return anagrafica; }
        set
        {
            anagrafica = value;
            OnPropertyChanged(propertyName: "Anagrafica");
        }
    }

}
