/*
 * Holds the print selection that the view model and its report loaders share: company, activity,
 * year, month range and print type. Each setter raises a property-change notification so that
 * bound controls refresh.
 */
using Libreria;
using Libreria.GestioneTabelle;

namespace StudiSettore.Model
{
	public class StudiSettore: ZENRELORModel
	{
		Aziende azienda;
		GestioneAnagrafica.Model.Attivita attivita;
		/// <summary>
		/// Month bounds as yyyymm numbers; the view model overwrites both from Anno before each
		/// print.
		/// </summary>
		int dalmese;
		int almese;
		int anno;
		Tabelle tipostampa;

		public Aziende Azienda
		{
			get { return azienda; }
			set
			{
				azienda = value;
				OnPropertyChanged("Azienda");
			}
		}

		public GestioneAnagrafica.Model.Attivita Attivita
		{
			get { return attivita; }
			set
			{
				attivita = value;
				OnPropertyChanged("Attivita");
			}
		}

		public int DalMese
		{
			get { return dalmese; }
			set
			{
				dalmese = value;
				OnPropertyChanged("DalMese");
			}
		}

		public int AlMese
		{
			get { return almese; }
			set
			{
				almese = value;
				OnPropertyChanged("AlMese");
			}
		}
		public int Anno
		{
			get { return anno; }
			set
			{
				anno = value;
				OnPropertyChanged("Anno");
			}
		}

		public Tabelle TipoStampa
        {
			get { return tipostampa; }
			set
			{
				tipostampa = value;
				OnPropertyChanged("OrdineStampa");
			}
		}

		/// <summary>
		/// When true, the ISA report is exported to PDF instead of shown in a window; setting it
		/// raises no change notification.
		/// </summary>
		public bool swRichiamoEsterno { get; set; }


	}
}
