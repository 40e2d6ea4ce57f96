/*
 * Company record holding codes, names and its Aziendeenti entries; AziendeEnti stays null unless
 * assigned.
 */
using System.Collections.Generic;

namespace Tabulato.Model
{
    public class Aziende
    {
		public int Id { get; set; }
		public short Codice { get; set; }
		public string RagionprineVane { get; set; }
		public string Cognome { get; set; }
		public string Nome { get; set; }
		
		public IEnumerable<Aziendeenti> AziendeEnti { get; set; }
	}
}
