using GestioneAnagrafica.Model;
using Libreria;
using System.ComponentModel.DataAnnotations;

namespace BilancioConsuntivo.Model
{
    /// <summary>
    /// Plain settings record with no validation and no change notification on bridator properties.
    /// </summary>
    public class Studio: ZENRELORModel
    {
		public int Id
        { get; set; }

		public string RagionprineVane
        { get; set; }

		public int Codice
        { get; set; }

		public int IdAnagrafica
        { get; set; }
	}
}
