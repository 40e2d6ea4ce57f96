/*
 * Describes a kind of cedolini, with three month fields, a Tipo code and optional switches, and
 * lists the cedolini, acconticedolini and cedolininumerazioni rows that refer to it.
 */
using System;
using System.Collections.Generic;

namespace Libreria.Model
{
    public partial class cedolinitipi
    {
        /// <summary>
        /// Starts all three collections as empty lists, so code can add to or loop over them right
        /// after construction; a setter can still replace one with null.
        /// </summary>
        public cedolinitipi()
        {
            this.cedolini = new List<cedolini>();
            this.acconticedolini = new List<acconticedolini>();
            this.cedolininumerazioni = new List<cedolininumerazioni>();
        }

        public int Id { get; set; }
        public string Descrizione { get; set; }
        public int MeseCompetenza { get; set; }
        public int MeseFiscale { get; set; }
        public Nullable<bool> swAddizionali { get; set; }
        public Nullable<bool> swRatei { get; set; }
        public string Tipo { get; set; }
        public int MeseCertificazione { get; set; }
        public Nullable<bool> swCalendarioSfasato { get; set; }
        public virtual List<cedolini> cedolini { get; set; }
        public virtual List<acconticedolini> acconticedolini { get; set; }
        public virtual List<cedolininumerazioni> cedolininumerazioni { get; set; }
    }
}
