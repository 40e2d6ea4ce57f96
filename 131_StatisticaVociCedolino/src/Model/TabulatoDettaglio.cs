/*
 * Describes one line of a listing layout as a bindable model; every setter stores its value and
 * raises change notification under the property name.
 */
using Libreria;

namespace StatisticaVociCedolino.Model
{
    /// <summary>
    /// One listing line: Ordine sets bridator position, and Tipo with IdRef selects what it shows.
    /// </summary>
    public class TabulatoDettaglio: ZENRELORModel
    {

		/// <summary>
		/// Ordine is a plain int, and nothing here keeps its values unique across a layout's lines.
		/// </summary>
		private int ordine;
		private string tipo;
		private string intestazione;
		private int idref;
		/// <summary>
		/// TipoValore is a plain string here, whereas the report filter holds its TipoValore as a
		/// Tabelle entry.
		/// </summary>
		private string tipovalore;

        public int Ordine {
			get {
				return ordine;
			}
			set {
				ordine = value;
				OnPropertyChanged("Ordine");
			}
		}

		public string Tipo {
			get {
				return tipo;
			}
			set {
				tipo = value;
				OnPropertyChanged("Tipo");
			}
		}

		public string Intestazione {
			get {
				return intestazione;
			}
			set {
				intestazione = value;
				OnPropertyChanged("Intestazione");
			}
		}

		public int IdRef {
			get {
				return idref;
			}
			set {
				idref = value;
				OnPropertyChanged("IdRef");
			}
		}

		public string TipoValore {
			get {
				return tipovalore;
			}
			set {
				tipovalore = value;
				OnPropertyChanged("TipoValore");
			}
		}
	}
}
