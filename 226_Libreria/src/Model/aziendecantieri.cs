/*
 * EF entity for table aziendecantieri, a row owned by one aziende record through the required
 * short IdAzienda. It holds Descrizione, TipoIndirizzo, Indirizzo, NumeroCivico, Comune and
 * Localita columns. Nine collection navigations list dependent rows, such as movimentimagazzino,
 * sezionaliiva, raccordihotel, primanota and cespitianagrafica. aziende is the only reference
 * navigation.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella aziendecantieri
    /// </summary>
    public class aziendecantieri
    {
        public int Id { get; set; }
        /// <summary>
        /// IdAzienda is a short, not an int, so it ranges from -32768 to 32767.
        /// </summary>
        public short IdAzienda { get; set; }
        public string Descrizione { get; set; }
        public int? TipoIndirizzo { get; set; }
        public string Indirizzo { get; set; }
        /// <summary>
        /// NumeroCivico is a string, so values that are not purely numeric can be stored.
        /// </summary>
        public string NumeroCivico { get; set; }
        public string Comune { get; set; }
        public string Localita { get; set; }
        public virtual List<corrispettiviconti>? corrispettiviconti { get; set; }
        public virtual List<movimentimagazzino>? movimentimagazzino { get; set; }
        public virtual List<sezionaliiva>? sezionaliiva { get; set; }
        public virtual List<raccordihotel>? raccordihotel { get; set; }
        public virtual List<raccordihotelmovimenti>? raccordihotelmovimenti { get; set; }
        public virtual List<movimenticosti>? movimenticosti { get; set; }
        public virtual aziende aziende { get; set; }
        public virtual List<aziendeappaltocommessa>? aziendeappaltocommessa { get; set; }
        public virtual List<primanota>? primanota { get; set; }
        public virtual List<cespitianagrafica>? cespitianagrafica { get; set; }

        /// <summary>
        /// Starts all nine collections as empty lists so dependent rows can be attached before
        /// saving. The aziende reference stays null until it is loaded or assigned.
        /// </summary>
        public aziendecantieri()
        {
            this.corrispettiviconti = new List<corrispettiviconti>();
            this.movimentimagazzino = new List<movimentimagazzino>();
            this.sezionaliiva = new List<sezionaliiva>();
            this.raccordihotel = new List<raccordihotel>();
            this.raccordihotelmovimenti = new List<raccordihotelmovimenti>();
            this.movimenticosti = new List<movimenticosti>();
            this.aziendeappaltocommessa = new List<aziendeappaltocommessa>();
            this.primanota = new List<primanota>();
            this.cespitianagrafica = new List<cespitianagrafica>();
        }
    }
}
