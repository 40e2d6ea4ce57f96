/*
 * Plain data holders that the provider fills from database rows and the view model binds to the
 * screen. None raises change notifications, so the view model re-raises its own event after
 * editing an Accessi in place.
 */
namespace DatiTerminale.Model
{
    public class Accessi
    {
        public string Id { get; set; }
        public string PercorsoCopie { get; set; }
        public int? IdDepositoPredefinito { get; set; }
        public string NomeScanner { get; set; }
        public string DocumentoVenditaBanco { get; set; }
        public string DocumentoVenditaBancoFt { get; set; }
        public bool? swTastiera { get; set; }
    }
    public class Deposito
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
    }
    public class Documentimagazzino
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public string TipoRichiesta { get; set; }
        public string TipoDocumento { get; set; }
    }
}
