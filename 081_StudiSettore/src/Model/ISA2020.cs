using Libreria;
using System.Collections.ObjectModel;

namespace StudiSettore.Model
{
	/// <summary>
	/// Yearly ISA staff summary; each value goes to the report as bridator own parameter.
	/// </summary>
	public class ISA2020
	{
		public decimal A01 { get; set; }
		public decimal A02 { get; set; }
		public decimal A03 { get; set; }
		public decimal A12 { get; set; }
		public int E02 { get; set; }
		public int E03 { get; set; }
		public int E04 { get; set; }
		public int E05 { get; set; }
		public ObservableCollection<Collaboratore> ListaCollaboratori { get; set; }

	}

	public class Collaboratore
    {
		public string CodiceFiscale { get; set; }
		public string RagionprineVane { get; set; }
    }
}
