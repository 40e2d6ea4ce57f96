/*
 * Models a listing layout and its detail lines for binding; each setter raises change notification
 * under the property's own name.
 */
using Libreria;
using System.Collections.ObjectModel;

namespace StatisticaVociCedolino.Model
{
    /// <summary>
    /// A named listing layout whose detail lines define bridator columns.
    /// </summary>
    public class Tabulato: ZENRELORModel
    {
		private string nome;
		private string intestazionestampa;
		private string tipo;
		/// <summary>
		/// The collection raises its own events when lines are added or removed; the property
		/// setter fires only when the whole collection is replaced.
		/// </summary>
		private ObservableCollection<TabulatoDettaglio> tabulatodettaglio;

		public string Nome {
			get {
				return nome;
			}
			set {
				nome = value;
				OnPropertyChanged("Nome");
			}
		}

		public string IntestazioneStampa {
			get {
				return intestazionestampa;
			}
			set {
				intestazionestampa = value;
				OnPropertyChanged("IntestazioneStampa");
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

		public ObservableCollection<TabulatoDettaglio> TabulatoDettaglio {
			get {
				return tabulatodettaglio;
			}
			set {
				tabulatodettaglio = value;
                OnPropertyChanged("TabulatoDettaglio");
			}
		}


		/// <summary>
		/// Starting with an empty collection means a new layout never exposes a null list to code
		/// that adds lines.
		/// </summary>
		public Tabulato()
        {
			TabulatoDettaglio = new ObservableCollection<TabulatoDettaglio>();
        }
    }
}
