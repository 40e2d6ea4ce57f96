/*
 * Plain settings holder for a channel manager: type, credentials, hotel code and the sw2Vie flag.
 */
namespace GestioneInterventi.Model;

public class CM
{
    public string TipoChannelManager { get; set; }
    public string UtenteChannelManager { get; set; }
    public string PasswordChannelManager { get; set; }
    public string CodiceHotelChannelManager { get; set; }
    public bool sw2Vie{ get; set; }
}
