/*
 * Plain per-year lookup row with auto-properties only: no change notification, no validation and
 * no length attributes.
 */
using System;

namespace Primanota.Model
{
    public class ComuniIntra
    {
        public int Anno { get; set; }
        public string CodiceCatastale { get; set; }
        public string Descrizione { get; set; }
        public Byte? LunghezzaPartitaIva { get; set; }
        public string CodiceIntra { get; set; }
    }
}
