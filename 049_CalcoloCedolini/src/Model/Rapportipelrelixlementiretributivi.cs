/*
 * Stores a single pay-element amount with two int keys; each setter writes its field and then
 * raises OnPropertyChanged with the property's name, with no check on keys or amount.
 */
using Libreria;

namespace CalcoloCedolini.Model;

/// <summary>
/// One pay element with bridator amount, attached to a single employment-terms version through
/// IdRapportiLavoroVarianti.
/// </summary>
public class Rapportipelrelixlementiretributivi : ZENRELORModel
{
	private int id;

	private int idRapportiLavoroVarianti;

	private int idElementoRetributivo;

	private decimal valore;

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

    public int IdRapportiLavoroVarianti
	{
		get
		{
			return idRapportiLavoroVarianti;
		}
		set
		{
			idRapportiLavoroVarianti = value;
			OnPropertyChanged("IdRapportiLavoroVarianti");
		}
	}

    public int IdElementoRetributivo
	{
		get
		{
			return idElementoRetributivo;
		}
		set
		{
			idElementoRetributivo = value;
			OnPropertyChanged("IdElementoRetributivo");
		}
	}

    /// <summary>
    /// Non-nullable, so an unset amount reads as 0; 12.345m is stored unrounded despite
    /// CifreDecimali(2).
    /// </summary>
    [CifreDecimali(2)]
    [CifreIntere(5)]
    public decimal Valore
	{
		get
		{
			return valore;
		}
		set
		{
			valore = value;
			OnPropertyChanged("Valore");
		}
	}
}
