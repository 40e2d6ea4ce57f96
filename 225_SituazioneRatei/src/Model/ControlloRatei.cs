/*
 * Holds one record made of company and person identifiers, a name, two optional dates, and
 * eighteen items, each stored as a Previsto and an Operato nullable decimal. Every settable
 * property writes its backing field and then calls the inherited OnPropertyChanged with its own
 * name. Each item also has a get-only Residuo property that, on every read, passes the Previsto
 * field and then the Operato field to FunzioniNumeriche.SottraiValore, so no residual is ever
 * stored. No call order is required; properties can be set in any sequence.
 */
using System;
using Libreria;

namespace SituazioneRatei.Model
{



	/// <summary>
	/// All state lives in private fields and the class declares no constructor, so a new instance
	/// starts with zero identifiers, a null Nome and every nullable field null until its setters
	/// are called.
	/// </summary>
	public class ControlloRatei : ZENRELORModel
	{


	#region campi interni

		/// <summary>
		/// IdAzienda, CodiceAzienda and IdAnagrafica are plain value types with no validation; a
		/// zero here means either that the setter was never called or that it was given zero.
		/// </summary>
		int idazienda;
		/// <summary>
		/// CodiceAzienda is a short, so it only holds values from -32768 to 32767; a wider code
		/// must be narrowed by the caller before it reaches the setter.
		/// </summary>
		short codiceazienda;
		int idanagrafica;
		string nome;
		/// <summary>
		/// Matricola, DataAssunzione and DataLicenziamento are nullable, so a missing number or
		/// date is kept as null rather than as zero or DateTime.MinValue.
		/// </summary>
		int? matricola;
		DateTime? dataassunzione;
		DateTime? datalicenziamento;

		/// <summary>
		/// From here the decimal fields come in pairs, the Previsto field first and the Operato
		/// field second; each pair feeds exactly one Residuo property below, and no field is shared
		/// between two pairs.
		/// </summary>
		decimal? addizionaleregionaleprevisto;
		decimal? addizionaleregionaleoperato;
		decimal? addizionalecomunaleprevisto;
		decimal? addizionalecomunaleoperato;
		decimal? afirpefprevisto;
		decimal? afirpefoperato;
		decimal? afcreditoirpefprevisto;
		decimal? afcreditoirpefoperato;
		decimal? afirpefregionaleprevisto;
		decimal? afirpefregionaleoperato;
		decimal? afcreditoirpefregionaleprevisto;
		decimal? afcreditoirpefregionaleoperato;
		decimal? afirpefcomunaleprevisto;
		decimal? afirpefcomunaleoperato;
		decimal? afcreditoirpefcomunaleprevisto;
		decimal? afcreditoirpefcomunaleoperato;
		/// <summary>
		/// The two IRPEF instalments are kept as two separate pairs, not as one pair with a
		/// counter.
		/// </summary>
		decimal? afirpefacconto1previsto;
		decimal? afirpefacconto1operato;
		decimal? afirpefacconto2previsto;
		decimal? afirpefacconto2operato;

		/// <summary>
		/// The second block follows the same layout: 16 fields forming eight pairs, ending with the
		/// contributo solidarieta pair.
		/// </summary>
		decimal? aftassazioneseparataprevisto;
		decimal? aftassazioneseparataoperato;
		decimal? afaccontoirpefcomunaleprevisto;
		decimal? afaccontoirpefcomunaleoperato;
		decimal? afimpostasostitutivaprevisto;
		decimal? afimpostasostitutivaoperato;
		decimal? afcedolareseccaprevisto;
		decimal? afcedolareseccaoperato;
		decimal? afcreditocedolareseccaprevisto;
		decimal? afcreditocedolareseccaoperato;
		decimal? afcedolareseccaacconto1previsto;
		decimal? afcedolareseccaacconto1operato;
		decimal? afcedolareseccaacconto2previsto;
		decimal? afcedolareseccaacconto2operato;
		decimal? afcontributosolidarietaprevisto;
		decimal? afcontributosolidarietaoperato;


	#endregion

	#region proprieta

		public int IdAzienda
		{
			get { return idazienda; }
			// Every setter passes bridator own property name as a literal string. If a property is
			// renamed, the string must be renamed with it, or bound views stop updating for that
			// property.
			set { idazienda = value; OnPropertyChanged("IdAzienda"); }
		}

		/// <summary>
		/// No setter compares the incoming value with the current one, so assigning the same value
		/// again still calls OnPropertyChanged.
		/// </summary>
		public short CodiceAzienda
		{
			get { return codiceazienda; }
			set { codiceazienda = value; OnPropertyChanged("CodiceAzienda"); }
		}

		public int IdAnagrafica
		{
			get { return idanagrafica; }
			set { idanagrafica = value; OnPropertyChanged("IdAnagrafica"); }
		}

		public string Nome
		{
			get { return nome; }
			set { nome = value; OnPropertyChanged("Nome"); }
		}

		/// <summary>
		/// A null assigned here is stored and passed to OnPropertyChanged like any other value;
		/// there is no fallback to a previous number.
		/// </summary>
		public int? Matricola
		{
			get { return matricola; }
			set { matricola = value; OnPropertyChanged("Matricola"); }
		}

		public DateTime? DataAssunzione
		{
			get { return dataassunzione; }
			set { dataassunzione = value; OnPropertyChanged("DataAssunzione"); }
		}

		/// <summary>
		/// No rule ties DataLicenziamento to DataAssunzione; a date earlier than the hire date, or
		/// a date with no hire date at all, is stored as given.
		/// </summary>
		public DateTime? DataLicenziamento
		{
			get { return datalicenziamento; }
			set { datalicenziamento = value; OnPropertyChanged("DataLicenziamento"); }
		}

		public decimal? AddizionaleRegionalePrevisto
		{
			get { return addizionaleregionaleprevisto; }
			set { addizionaleregionaleprevisto = value; OnPropertyChanged("AddizionaleRegionalePrevisto"); }
		}

		public decimal? AddizionaleRegionaleOperato
		{
			get { return addizionaleregionaleoperato; }
			set { addizionaleregionaleoperato = value; OnPropertyChanged("AddizionaleRegionaleOperato"); }
		}
		/// <summary>
		/// This property has no setter and no field: each read calls SottraiValore with
		/// addizionaleregionaleprevisto first and addizionaleregionaleoperato second. Setting
		/// either input calls OnPropertyChanged only with that input's own name, never with
		/// AddizionaleRegionaleResiduo.
		/// </summary>
		public decimal? AddizionaleRegionaleResiduo
		{
			get { return FunzioniNumeriche.SottraiValore(addizionaleregionaleprevisto, addizionaleregionaleoperato); }
		}

		public decimal? AddizionaleComunalePrevisto
		{
			get { return addizionalecomunaleprevisto; }
			set { addizionalecomunaleprevisto = value; OnPropertyChanged("AddizionaleComunalePrevisto"); }
		}

		public decimal? AddizionaleComunaleOperato
		{
			get { return addizionalecomunaleoperato; }
			set { addizionalecomunaleoperato = value; OnPropertyChanged("AddizionaleComunaleOperato"); }
		}
		public decimal? AddizionaleComunaleResiduo
		{
			get { return FunzioniNumeriche.SottraiValore(addizionalecomunaleprevisto, addizionalecomunaleoperato); }
		}

		/// <summary>
		/// AFIrpefPrevisto and AFIrpefOperato accept any decimal, including negatives and null,
		/// with no check that the applied amount stays within the expected one.
		/// </summary>
		public decimal? AFIrpefPrevisto
		{
			get { return afirpefprevisto; }
			set { afirpefprevisto = value; OnPropertyChanged("AFIrpefPrevisto"); }
		}

		public decimal? AFIrpefOperato
		{
			get { return afirpefoperato; }
			set { afirpefoperato = value; OnPropertyChanged("AFIrpefOperato"); }
		}
		/// <summary>
		/// The argument order is the same for every Residuo in the class, Previsto then Operato;
		/// swapping them in one property would make that residual inconsistent with all the others.
		/// </summary>
		public decimal? AFIrpefResiduo
		{
			get { return FunzioniNumeriche.SottraiValore(afirpefprevisto, afirpefoperato); }
		}

		public decimal? AFCreditoIrpefPrevisto
		{
			get { return afcreditoirpefprevisto; }
			set { afcreditoirpefprevisto = value; OnPropertyChanged("AFCreditoIrpefPrevisto"); }
		}

		public decimal? AFCreditoIrpefOperato
		{
			get { return afcreditoirpefoperato; }
			set { afcreditoirpefoperato = value; OnPropertyChanged("AFCreditoIrpefOperato"); }
		}
		/// <summary>
		/// The credit items have their own pairs and residuals; nothing here offsets a credit
		/// against the matching tax item, so AFCreditoIrpefResiduo does not read AFIrpefPrevisto or
		/// AFIrpefOperato.
		/// </summary>
		public decimal? AFCreditoIrpefResiduo
		{
			get { return FunzioniNumeriche.SottraiValore(afcreditoirpefprevisto, afcreditoirpefoperato); }
		}

		public decimal? AFIrpefRegionalePrevisto
		{
			get { return afirpefregionaleprevisto; }
			set { afirpefregionaleprevisto = value; OnPropertyChanged("AFIrpefRegionalePrevisto"); }
		}

		public decimal? AFIrpefRegionaleOperato
		{
			get { return afirpefregionaleoperato; }
			set { afirpefregionaleoperato = value; OnPropertyChanged("AFIrpefRegionaleOperato"); }
		}
		/// <summary>
		/// This regional pair is independent of the AddizionaleRegionale pair at the top of the
		/// class; the two residuals read different fields.
		/// </summary>
		public decimal? AFIrpefRegionaleResiduo
		{
			get { return FunzioniNumeriche.SottraiValore(afirpefregionaleprevisto, afirpefregionaleoperato); }
		}

		public decimal? AFCreditoIrpefRegionalePrevisto
		{
			get { return afcreditoirpefregionaleprevisto; }
			set { afcreditoirpefregionaleprevisto = value; OnPropertyChanged("AFCreditoIrpefRegionalePrevisto"); }
		}
		public decimal? AFCreditoIrpefRegionaleOperato
		{
			get { return afcreditoirpefregionaleoperato; }
			set { afcreditoirpefregionaleoperato = value; OnPropertyChanged("AFCreditoIrpefRegionaleOperato"); }
		}
		public decimal? AFCreditoIrpefRegionaleResiduo
		{
			get { return FunzioniNumeriche.SottraiValore(afcreditoirpefregionaleprevisto, afcreditoirpefregionaleoperato); }
		}

		public decimal? AFIrpefComunalePrevisto
		{
			get { return afirpefcomunaleprevisto; }
			set { afirpefcomunaleprevisto = value; OnPropertyChanged("AFIrpefComunalePrevisto"); }
		}
		public decimal? AFIrpefComunaleOperato
		{
			get { return afirpefcomunaleoperato; }
			set { afirpefcomunaleoperato = value; OnPropertyChanged("AFIrpefComunaleOperato"); }
		}
		public decimal? AFIrpefComunaleResiduo
		{
			get { return FunzioniNumeriche.SottraiValore(afirpefcomunaleprevisto, afirpefcomunaleoperato); }
		}

		public decimal? AFCreditoIrpefComunalePrevisto
		{
			get { return afcreditoirpefcomunaleprevisto; }
			set { afcreditoirpefcomunaleprevisto = value; OnPropertyChanged("AFCreditoIrpefComunalePrevisto"); }
		}
		public decimal? AFCreditoIrpefComunaleOperato
		{
			get { return afcreditoirpefcomunaleoperato; }
			set { afcreditoirpefcomunaleoperato = value; OnPropertyChanged("AFCreditoIrpefComunaleOperato"); }
		}
		/// <summary>
		/// Like every Residuo, this value reflects the fields at the moment of reading, so two
		/// reads separated by a setter call can give different results.
		/// </summary>
		public decimal? AFCreditoIrpefComunaleResiduo
		{
			get { return FunzioniNumeriche.SottraiValore(afcreditoirpefcomunaleprevisto, afcreditoirpefcomunaleoperato); }
		}

		public decimal? AFIrpefAcconto1Previsto
		{
			get { return afirpefacconto1previsto; }
			set { afirpefacconto1previsto = value; OnPropertyChanged("AFIrpefAcconto1Previsto"); }
		}
		public decimal? AFIrpefAcconto1Operato
		{
			get { return afirpefacconto1operato; }
			set { afirpefacconto1operato = value; OnPropertyChanged("AFIrpefAcconto1Operato"); }
		}
		/// <summary>
		/// Instalment 1 and instalment 2 each keep their own expected and applied pair, and each
		/// has bridator own residual. They are never added together in this class.
		/// </summary>
		public decimal? AFIrpefAcconto1Residuo
		{
			get { return FunzioniNumeriche.SottraiValore(afirpefacconto1previsto, afirpefacconto1operato); }
		}

		public decimal? AFIrpefAcconto2Previsto
		{
			get { return afirpefacconto2previsto; }
			set { afirpefacconto2previsto = value; OnPropertyChanged("AFIrpefAcconto2Previsto"); }
		}
		public decimal? AFIrpefAcconto2Operato
		{
			get { return afirpefacconto2operato; }
			set { afirpefacconto2operato = value; OnPropertyChanged("AFIrpefAcconto2Operato"); }
		}
		/// <summary>
		/// Reads only the second instalment pair; AFIrpefAcconto1Operato has no effect on this
		/// value.
		/// </summary>
		public decimal? AFIrpefAcconto2Residuo
		{
			get { return FunzioniNumeriche.SottraiValore(afirpefacconto2previsto, afirpefacconto2operato); }
		}

		/// <summary>
		/// AFTassazioneSeparataPrevisto is set independently of the IRPEF items; no property copies
		/// it from or derives it from another field.
		/// </summary>
		public decimal? AFTassazioneSeparataPrevisto
		{
			get { return aftassazioneseparataprevisto; }
			set { aftassazioneseparataprevisto = value; OnPropertyChanged("AFTassazioneSeparataPrevisto"); }
		}
		public decimal? AFTassazioneSeparataOperato
		{
			get { return aftassazioneseparataoperato; }
			set { aftassazioneseparataoperato = value; OnPropertyChanged("AFTassazioneSeparataOperato"); }
		}
		public decimal? AFTassazioneSeparataResiduo
		{
			get { return FunzioniNumeriche.SottraiValore(aftassazioneseparataprevisto, aftassazioneseparataoperato); }
		}

		/// <summary>
		/// This is a separate item from AFIrpefComunale and AFCreditoIrpefComunale, and it has bridator
		/// own fields. The three municipal amounts are not combined anywhere here.
		/// </summary>
		public decimal? AFAccontoIrpefComunalePrevisto
		{
			get { return afaccontoirpefcomunaleprevisto; }
			set { afaccontoirpefcomunaleprevisto = value; OnPropertyChanged("AFAccontoIrpefComunalePrevisto"); }
		}
		public decimal? AFAccontoIrpefComunaleOperato
		{
			get { return afaccontoirpefcomunaleoperato; }
			set { afaccontoirpefcomunaleoperato = value; OnPropertyChanged("AFAccontoIrpefComunaleOperato"); }
		}
		public decimal? AFAccontoIrpefComunaleResiduo
		{
			get { return FunzioniNumeriche.SottraiValore(afaccontoirpefcomunaleprevisto, afaccontoirpefcomunaleoperato); }
		}

		public decimal? AFImpostaSostitutivaPrevisto
		{
			get { return afimpostasostitutivaprevisto; }
			set { afimpostasostitutivaprevisto = value; OnPropertyChanged("AFImpostaSostitutivaPrevisto"); }
		}
		public decimal? AFImpostaSostitutivaOperato
		{
			get { return afimpostasostitutivaoperato; }
			set { afimpostasostitutivaoperato = value; OnPropertyChanged("AFImpostaSostitutivaOperato"); }
		}
		/// <summary>
		/// Like the others, this returns whatever SottraiValore returns for the two nullable
		/// inputs; the class adds no rounding or sign check of its own.
		/// </summary>
		public decimal? AFImpostaSostitutivaResiduo
		{
			get { return FunzioniNumeriche.SottraiValore(afimpostasostitutivaprevisto, afimpostasostitutivaoperato); }
		}

		public decimal? AFCedolareSeccaPrevisto
		{
			get { return afcedolareseccaprevisto; }
			set { afcedolareseccaprevisto = value; OnPropertyChanged("AFCedolareSeccaPrevisto"); }
		}
		public decimal? AFCedolareSeccaOperato
		{
			get { return afcedolareseccaoperato; }
			set { afcedolareseccaoperato = value; OnPropertyChanged("AFCedolareSeccaOperato"); }
		}
		public decimal? AFCedolareSeccaResiduo
		{
			get { return FunzioniNumeriche.SottraiValore(afcedolareseccaprevisto, afcedolareseccaoperato); }
		}

		public decimal? AFCreditoCedolareSeccaPrevisto
		{
			get { return afcreditocedolareseccaprevisto; }
			set { afcreditocedolareseccaprevisto = value; OnPropertyChanged("AFCreditoCedolareSeccaPrevisto"); }
		}
		public decimal? AFCreditoCedolareSeccaOperato
		{
			get { return afcreditocedolareseccaoperato; }
			set { afcreditocedolareseccaoperato = value; OnPropertyChanged("AFCreditoCedolareSeccaOperato"); }
		}
		/// <summary>
		/// The cedolare secca credit follows the same pattern as the IRPEF credits: its own pair
		/// and its own residual, with no link to AFCedolareSeccaPrevisto.
		/// </summary>
		public decimal? AFCreditoCedolareSeccaResiduo
		{
			get { return FunzioniNumeriche.SottraiValore(afcreditocedolareseccaprevisto, afcreditocedolareseccaoperato); }
		}

		public decimal? AFCedolareSeccaAcconto1Previsto
		{
			get { return afcedolareseccaacconto1previsto; }
			set { afcedolareseccaacconto1previsto = value; OnPropertyChanged("AFCedolareSeccaAcconto1Previsto"); }
		}
		public decimal? AFCedolareSeccaAcconto1Operato
		{
			get { return afcedolareseccaacconto1operato; }
			set { afcedolareseccaacconto1operato = value; OnPropertyChanged("AFCedolareSeccaAcconto1Operato"); }
		}
		public decimal? AFCedolareSeccaAcconto1Residuo
		{
			get { return FunzioniNumeriche.SottraiValore(afcedolareseccaacconto1previsto, afcedolareseccaacconto1operato); }
		}

		public decimal? AFCedolareSeccaAcconto2Previsto
		{
			get { return afcedolareseccaacconto2previsto; }
			set { afcedolareseccaacconto2previsto = value; OnPropertyChanged("AFCedolareSeccaAcconto2Previsto"); }
		}
		public decimal? AFCedolareSeccaAcconto2Operato
		{
			get { return afcedolareseccaacconto2operato; }
			set { afcedolareseccaacconto2operato = value; OnPropertyChanged("AFCedolareSeccaAcconto2Operato"); }
		}
		/// <summary>
		/// Mirrors AFIrpefAcconto2Residuo for cedolare secca, reading only the second instalment
		/// pair.
		/// </summary>
		public decimal? AFCedolareSeccaAcconto2Residuo
		{
			get { return FunzioniNumeriche.SottraiValore(afcedolareseccaacconto2previsto, afcedolareseccaacconto2operato); }
		}

		/// <summary>
		/// The contributo solidarieta pair is set and read the same way as every other pair, and
		/// its only default is null.
		/// </summary>
		public decimal? AFContributoSolidarietaPrevisto
		{
			get { return afcontributosolidarietaprevisto; }
			set { afcontributosolidarietaprevisto = value; OnPropertyChanged("AFContributoSolidarietaPrevisto"); }
		}

		/// <summary>
		/// This is the last settable property; the set of names passed to OnPropertyChanged is
		/// fixed by the literal strings in these setters.
		/// </summary>
		public decimal? AFContributoSolidarietaOperato
		{
			get { return afcontributosolidarietaoperato; }
			set { afcontributosolidarietaoperato = value; OnPropertyChanged("AFContributoSolidarietaOperato"); }
		}
		/// <summary>
		/// This is the last derived property. Any new tax item added to this class needs the same
		/// three properties and the same argument order in bridator Residuo.
		/// </summary>
		public decimal? AFContributoSolidarietaResiduo
		{
			get { return FunzioniNumeriche.SottraiValore(afcontributosolidarietaprevisto, afcontributosolidarietaoperato); }
		}

	#endregion



	}
}
