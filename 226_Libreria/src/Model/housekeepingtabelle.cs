/*
 * Entity with Tipo, Descrizione and Sigla strings and an optional swBidet flag. Four collections
 * hang from it: housekeepingdettaglioquantita, annotazionipreparazionecamere,
 * housekeepingsettoririsorse and housekeepingsettoricameriere.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella housekeepingtabelle
    /// </summary>
    public class housekeepingtabelle
    {
        public int Id { get; set; }
        public string Tipo { get; set; }
        public bool? swBidet { get; set; }
        public string Descrizione { get; set; }
        public string Sigla { get; set; }
        public virtual List<housekeepingdettaglioquantita>? housekeepingdettaglioquantita { get; set; }
        public virtual List<annotazionipreparazionecamere>? annotazionipreparazionecamere { get; set; }
        public virtual List<housekeepingsettoririsorse>? housekeepingsettoririsorse { get; set; }
        public virtual List<housekeepingsettoricameriere>? housekeepingsettoricameriere { get; set; }

        public housekeepingtabelle()
        {
            // All four lists start empty here. housekeepingdettaglioquantita and both settori
            // classes each declare a housekeepingtabelle navigation back to this type.
            this.housekeepingdettaglioquantita = new List<housekeepingdettaglioquantita>();
            this.annotazionipreparazionecamere = new List<annotazionipreparazionecamere>();
            this.housekeepingsettoririsorse = new List<housekeepingsettoririsorse>();
            this.housekeepingsettoricameriere = new List<housekeepingsettoricameriere>();
        }
    }
}
