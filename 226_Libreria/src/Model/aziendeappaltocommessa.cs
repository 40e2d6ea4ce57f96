/*
 * Holds one job order under a contract: description, an optional entity link, site data, and flags
 * for travel, subcontracting and temporary work. It has references to the contract, an entity link
 * and a site. A set of child lists, from rapportilavorovarianti to presenzecommesse, each starts
 * empty on a new instance.
 */
using System;
using System.Windows.Controls;
using System.Xml.Serialization;
using System.Collections.Generic;
using System.Linq.Expressions;
using Libreria;

namespace Libreria.Model
{
    public class aziendeappaltocommessa
    {
		public int Id { get; set; }
		/// <summary>
		/// A non-nullable link to the contract, while IdAziendeEnti may be null, so a job order can
		/// exist without an entity link.
		/// </summary>
		public int IdAziendaAppalto { get; set; }
		public string Descrizione { get; set; }
		public Nullable<int> IdAziendeEnti { get; set; }
		public string CECodiceCassa { get; set; }
		public string Situazione { get; set; }
		public Nullable<System.DateTime> SituazioneData { get; set; }
		/// <summary>
		/// AttivitaFino2007 and AttivitaDa2007 are separate optional strings, and nothing here
		/// requires one or the other to be filled.
		/// </summary>
		public string AttivitaFino2007 { get; set; }
		public string AttivitaDa2007 { get; set; }
		/// <summary>
		/// The three flags are nullable, so each can be null, true or false.
		/// </summary>
		public Nullable<bool> Trasferta { get; set; }
		public Nullable<bool> Subappalto { get; set; }
		public Nullable<bool> Interinale { get; set; }
		/// <summary>
		/// Cantiere is a nullable int, while CodiceCantiere is a nullable byte limited to 0 to 255.
		/// </summary>
		public Nullable<int> Cantiere { get; set; }
		public Nullable<byte> CodiceCantiere { get; set; }
		public string CodiceIdentificativoMUT { get; set; }
		public string Codice { get; set; }

        public virtual aziendeappalto aziendeappalto { get; set; }
        public virtual aziendeenti aziendeenti { get; set; }
        public virtual aziendecantieri aziendecantieri { get; set; }
        public virtual List<rapportilavorovarianti> rapportilavorovarianti { get; set; } = new List<rapportilavorovarianti>();
        public virtual List<datiedililavorocantiere> datiedililavorocantiere { get; set; } = new List<datiedililavorocantiere>();
        public virtual List<cedolinicommesse> cedolinicommesse { get; set; } = new List<cedolinicommesse>();
        public virtual List<sezionaliiva> sezionaliiva { get; set; } = new List<sezionaliiva>();
        public virtual List<primanota> primanota { get; set; } = new List<primanota>();
        public virtual List<movimenticosti> movimenticosti { get; set; } = new List<movimenticosti>();
        public virtual List<corrispettiviconti> corrispettiviconti { get; set; } = new List<corrispettiviconti>();
        public virtual List<raccordihotel> raccordihotel { get; set; } = new List<raccordihotel>();
        public virtual List<raccordihotelmovimenti> raccordihotelmovimenti { get; set; } = new List<raccordihotelmovimenti>();
        public virtual List<cespitianagrafica> cespitianagrafica { get; set; } = new List<cespitianagrafica>();
        public virtual List<presenzecommesse> presenzecommesse { get; set; } = new List<presenzecommesse>();
    }
}
