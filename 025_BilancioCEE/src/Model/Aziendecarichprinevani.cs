/*
 * Records one office a person holds in a company: the company and person keys, the office code,
 * the declaration-signing flag, the appointment dates and the representative's registry entity.
 * Each property has a private backing field. Each setter stores the value first and then calls the
 * base class's OnPropertyChanged, so listeners already read the new value.
 */
using System;
using GestioneAnagrafica.Model;

namespace BilancioCEE.Model;

/// <summary>
/// Links a person record to a company with an office held and bridator term. Every setter raises change
/// notification so bound screens refresh.
/// </summary>
public class Aziendecarichprinevani : Libreria.ZENRELORModel
{
	private int id;

	private short idaziende;

	private int idanagrafica;

	private bool firmadichiarazioni;

	private byte carica;

	private DateTime? datanomina;

	private DateTime? datafinenomina;

	private Anagrafica anagraficarappresentante;


	public int Id
	{
		get
		{
			return id;
		}
		set
		{
			id = value;
			// Setters don't compare old and new values, so assigning an unchanged value still
			// notifies; the literal name must match the property or listeners miss the change.
			OnPropertyChanged("Id");
		}
	}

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

	[Libreria.CifreIntere(2)]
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

	public Anagrafica AnagraficaRappresentante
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
