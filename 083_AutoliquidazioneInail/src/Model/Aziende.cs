/*
 * Extends the GestioneAnagrafica Aziende type with INAIL identifiers, two observable lists and the
 * yearly data, so bound views see items added to or removed from the lists.
 */
using System.Collections.ObjectModel;

namespace AutoliquidazioneInail.Model;

public class Aziende : GestioneAnagrafica.Model.Aziende
{
    public int? InailSede { get; set; }
    public int? InailNumero { get; set; }
    public byte? InailControCodice { get; set; }
    public ObservableCollection<Aziendeinailposizioni> ListaPosizioni { get; set; }
    public ObservableCollection<Aziendeinailartigiani> ListaArtigiani { get; set; }
    public AziendeDatiAnnuali DatiAnnuali { get; set; }
}
