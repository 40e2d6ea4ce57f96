/*
 * Row for a selectable list. Only Selezione raises a change notification, so changing the other
 * fields after the row is shown will not refresh bound views.
 */
using Libreria;

namespace AutoliquidazioneInail.Model;

public class CedoliniCambio : ZENRELORModel
{
    private bool selezione;
    public bool Selezione
    {
        get { return selezione; }
        set
        {
            selezione = value;
            OnPropertyChanged(propertyName: "Selezione");
        }
    }
    public int Id { get; set; }
    public string Mese { get; set; }
    public string TipoElaborazione { get; set; }
    public string Pat { get; set; }
    public string Voce { get; set; }
    public string Descrizione { get; set; }
}
