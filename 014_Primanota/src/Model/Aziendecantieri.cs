/*
 * Plain data holder; IdAzienda is an Int16 here, not an Int32.
 */
using System;

namespace Primanota.Model
{
    public class Aziendecantieri
    {
        public Int32 Id { get; set; }
        public Int16 IdAzienda { get; set; }
        public string Descrizione { get; set; }
    }
}
