/*
 * Holds the data for one country row as NazioniProvider copies it. The Istat code, erario code and
 * VAT length are non-null shorts, set to 0 when the source is null, while the last three
 * properties stay nullable.
 */
using Libreria;
using Libreria.DataContext;

namespace Nazioni.Model
{
    public class Nazioni
    {
        public string CodiceCatastale { get; set; }
        public string Descrizione { get; set; }
        public string CodiceAuto { get; set; }
        public short CodiceIstat { get; set; }
        public string CodiceIso2 { get; set; }
        public string CodiceIso3 { get; set; }
        public short CodiceErario { get; set; }
        public short LunghezzaPartitaIva { get; set; }
        public short? CodiceNazioneEpt { get; set; }
        public bool? swBlackList { get; set; }
        public int? CodiceDmag { get; set; }

    }
}
