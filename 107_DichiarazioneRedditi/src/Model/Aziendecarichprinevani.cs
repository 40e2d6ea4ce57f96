/*
 * Records one office held in a company by a person in the registry: the company and person keys,
 * the office code, whether this person signs returns, the appointment period and the person's
 * record. Every setter stores the value and then calls OnPropertyChanged with the property name
 * written as a string literal. Renaming a property without changing its literal would stop bound
 * views from updating.
 */
using GestioneAnagrafica.Model;
using GestioneAnagrafica.DataAccess;
using Libreria;

namespace DichiarazioneRedditi.Model
{
    public class Aziendecarichprinevani : ZENRELORModel
	{
		private int id;
		/// <summary>
		/// Short, the same type as Aziende.Id.
		/// </summary>
		private short idaziende;
		private int idanagrafica;
		/// <summary>
		/// The explicit false equals the bool default, so a new instance starts as a non-signer.
		/// </summary>
		private bool firmadichiarazioni=false;
		private byte carica;
		private DateTime? datanomina;
		private DateTime? datafinenomina;
		private Anagrafica? anagraficarappresentante;

		// Identificativo

		public int Id
		{
			get
			{
				return id;
			}
			set
			{
				id = value;
				OnPropertyChanged("Id");
			}
		}

		// Foreign key

		public short IdAziende
		{
			get
			{
				return idaziende;
			}
			set
			{
				idaziende = value;
				OnPropertyChanged("IdAziende");
			}
		}

		public int IdAnagrafica
		{
			get
			{
				return idanagrafica;
			}
			set
			{
				idanagrafica = value;
				OnPropertyChanged("IdAnagrafica");
			}
		}

		public bool FirmaDichiarazioni
		{
			get
			{
				return firmadichiarazioni;
			}
			set
			{
				firmadichiarazioni = value;
				OnPropertyChanged("FirmaDichiarazioni");
			}
		}

		[CifreIntere(2)]
		public byte Carica
		{
			get
			{
				return carica;
			}
			set
			{
				carica = value;
				OnPropertyChanged("Carica");
			}
		}

		public DateTime? DataNomina
		{
			get
			{
				return datanomina;
			}
			set
			{
				datanomina = value;
				OnPropertyChanged("DataNomina");
			}
		}

		public DateTime? DataFineNomina
		{
			get
			{
				return datafinenomina;
			}
			set
			{
				datafinenomina = value;
				OnPropertyChanged("DataFineNomina");
			}
		}

		public Anagrafica? AnagraficaRappresentante
		{
			get
			{
				return anagraficarappresentante;
			}
			set
			{
				anagraficarappresentante = value;
				OnPropertyChanged("AnagraficaRappresentante");
			}
		}
	}
}
