/*
 * Plain data holder with auto-properties; its setters raise no change notification.
 */
using System;

namespace GestionePuntiAddebito.Model
{
    public class Annotazioni
    {
        public Int32 Id { get; set; }
        public String Descrizione { get; set; }
        public Decimal? Valore { get; set; }

    }
}
