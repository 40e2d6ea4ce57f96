/*
 * Describes one field type: its name and three nullable switches for length, upper-casing and
 * zero-padding.
 */
using System;

namespace GestioneDatabase.Model
{
    public class TipiCampi
    {
        public int Id { get; set; }
        public string Tipo { get; set; }
        public Boolean? AbilitaLunghezza { get; set; }
        public Boolean? AbilitaToUpper { get; set; }
        public Boolean? AbilitaRiempiConZeri { get; set; }

    }
}
