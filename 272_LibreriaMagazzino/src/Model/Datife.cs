using System;
using System.Collections.ObjectModel;

namespace LibreriaMagazzino.Model
{
    /// <summary>
    /// Extra data for an electronic invoice: administrative reference, stamp duty, main invoice and
    /// linked documents.
    /// </summary>
    [Serializable]
    public class Datife
    {
        public int Id { get; set; }
        public string? RiferimentoAmministrativo { get; set; }
        public decimal? ImportoBollo { get; set; }
        public bool? swArt73 { get; set; }
        public int? RiferimentoSal { get; set; }
        public DateTime? DataFatturaPrincipale { get; set; }
        public string? NumeroFatturaPrincipale { get; set; }
        public string? DescrizioneDocumento { get; set; }
        public ObservableCollection<Datifedocumenti>? ListaDocumenti { get; set; }
    }
}
