/*
 * Pairs an employee's tax code with a qualification id and an optional level id.
 */
using Libreria;
using System.Security.Policy;

namespace StudiSettore.Model
{
	public class StudiSettoreDipendenti
	{
		#region proprietà
		public string CodiceFiscale { get; set; }
		public int IdQualifica { get; set; }
		public int? IdLivello { get; set; }
		#endregion
	}



}
