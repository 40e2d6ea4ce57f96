/*
 * Flat print row made of a RagionprineVane plus fourteen string columns, Campo01 to Campo14. Every
 * property is a plain auto-property, so none of them calls OnPropertyChanged despite inheriting
 * ZENRELORModel.
 */
using Libreria;

namespace Tabulato.Model
{
    public class TabulatoStampa : ZENRELORModel
    {
		public string RagionprineVane { get; set; }
		public string Campo01 { get; set; }
		public string Campo02 { get; set; }
		public string Campo03 { get; set; }
		public string Campo04 { get; set; }
		public string Campo05 { get; set; }
		public string Campo06 { get; set; }
		public string Campo07 { get; set; }
		public string Campo08 { get; set; }
		public string Campo09 { get; set; }
		public string Campo10 { get; set; }
		public string Campo11 { get; set; }
		public string Campo12 { get; set; }
		public string Campo13 { get; set; }
		public string Campo14 { get; set; }

	}
}
