/*
 * Holds a 770 header identified by company, person, progressive number and year, and owns the list
 * of ladettaglio770 lines that belong to it.
 */
using System.Collections.Generic;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    public class latestata770
    {
        public latestata770()
        {
            // The constructor sets up an empty list so detail lines can be added to a new header
            // without first checking for null.
            this.ladettaglio770 = new List<ladettaglio770>();
        }
        public int Id { get; set; }
        public short IdAzienda { get; set; }
        public int IdAnagrafica { get; set; }
        public short Progressivo { get; set; }
        public int Anno { get; set; }
        public bool? swErede { get; set; }
        public short? EventiEccezionali { get; set; }
        public string CategorieParticolari { get; set; }
        public virtual aziende aziende { get; set; }
        public virtual anagrafica anagrafica { get; set; }
        public virtual List<ladettaglio770> ladettaglio770 { get; set; }
    }
 }
