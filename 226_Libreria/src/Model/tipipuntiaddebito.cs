/*
 * Describes a type of charge point: its description, type and commitment type strings, three icon
 * strings for the occupied, free and partially occupied states, and nullable horizontal and
 * vertical sizes. It also holds a code prefix and three service codes, and starts its lists of
 * charge points and price rows empty.
 */
using System;
using System.Collections.Generic;

namespace Libreria.Model
{
    public class tipipuntiaddebito
    {
        public tipipuntiaddebito()
        {
            this.puntiaddebito = new List<puntiaddebito>();
            this.ctrhotelprezzipda = new List<ctrhotelprezzipda>();
        }

        public int Id { get; set; }
        public string Descrizione { get; set; }
        public string Tipo { get; set; }
        public string TipoImpegno { get; set; }
        public string IconaOccupato { get; set; }
        public string IconaLibero { get; set; }
        public string IconaParzialmenteOccupato { get; set; }
        /// <summary>
        /// The sizes are nullable shorts. The class checks neither their sign nor their range.
        /// </summary>
        public Nullable<short> DimensioneOrizzontale { get; set; }
        public Nullable<short> DimensioneVerticale { get; set; }
        public string PrefissoCodice { get; set; }
        public string CodiceServizio { get; set; }
        public string CodiceServizioMensile { get; set; }
        public string CodiceServizioStagionale { get; set; }
    
        public virtual List<puntiaddebito> puntiaddebito { get; set; }
        public virtual List<ctrhotelprezzipda> ctrhotelprezzipda { get; set; }
    }
}
