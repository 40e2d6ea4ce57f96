/*
 * Plain data for a producer: an Int16 id, code, description and an optional byte barcode prefix.
 */
using System;

namespace Giacenze.Model
{
    public class Produttori
    {
        #region Proprietà pubbliche
        public Int16 Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public Byte? PrefissoBarCodeTaglieColori { get; set; }
        #endregion
    }
}
