/*
 * Holds a flat set of nullable amounts, month numbers, one-character codes and yes/no flags on
 * Lddettaglio770, each property wrapping its own backing field. Every setter runs the same two
 * steps in the same order: store the incoming value, then call OnPropertyChanged with the
 * property's own name as a string literal, so anything bound to the property can refresh. No
 * getter or setter compares, rounds, validates or derives a value, and none touches another
 * property's field. The properties can therefore be assigned in any order, and each holds exactly
 * what was last written to it.
 */
using Libreria;
using System.ComponentModel;

namespace DichiarazioniAnnuali.Model
{
    public partial class Lddettaglio770 : ZENRELORModel, IDataErrorInfo
    {
		#region Proprietà

		/// <summary>
		/// Each decimal? property in this region carries this same pair of attributes with 7 and 2.
		/// The setter below never consults them and accepts any decimal or null, so a value outside
		/// what the attributes describe is still stored and announced.
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? AccontoTassSepConiugeInteressi
		{
			// The getter returns the stored field as it is. A null here is kept apart from 0m: it
			// appears before any value is set or after null is assigned, and it is never turned
			// into zero.
			get { return accontotasssepconiugeinteressi; }
			set
			{
				// The field is written before OnPropertyChanged runs, so a handler that reads
				// AccontoTassSepConiugeInteressi during the notification already sees the new
				// value. With the two lines swapped, listeners would read the old one.
				accontotasssepconiugeinteressi = value;
				// There is no equality check. Setting 12.50m and then 12.50m again stores it twice
				// and raises the notification twice, so any handler must cope with repeated calls
				// that carry an unchanged value.
				OnPropertyChanged("AccontoTassSepConiugeInteressi");
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? AccontoTassSepConiugeImportoRimborsato
		{
			// Negative amounts pass through as well, since no sign check exists: -5.00m set here
			// comes back as -5.00m.
			get { return accontotasssepconiugeimportorimborsato; }
			set
			{
				accontotasssepconiugeimportorimborsato = value;
				OnPropertyChanged("AccontoTassSepConiugeImportoRimborsato");
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? ImpSostPremiProdDichImportoRimborsato
		{
			get { return impsostpremiproddichimportorimborsato; }
			set
			{
				// The AccontoTassSepConiuge and ImpSostPremiProdDich amounts share no logic.
				// Writing this field leaves every neighbouring field exactly as it was, including
				// the Coniuge variants further down.
				impsostpremiproddichimportorimborsato = value;
				OnPropertyChanged("ImpSostPremiProdDichImportoRimborsato");
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? ImpSostPremiProdDichImportoTrattenuto
		{
			get { return impsostpremiproddichimportotrattenuto; }
			set
			{
				// Nothing ties this amount to ImpSostPremiProdDichImportoEffTrat. Setting 100.00m
				// here and 80.00m there stores both as given, and no difference is computed or
				// kept anywhere in this region.
				impsostpremiproddichimportotrattenuto = value;
				OnPropertyChanged("ImpSostPremiProdDichImportoTrattenuto");
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? ImpSostPremiProdDichInteressi
		{
			get { return impsostpremiproddichinteressi; }
			set
			{
				impsostpremiproddichinteressi = value;
				// Only this property's name is announced. A listener that shows a total over the
				// ImpSostPremiProdDich amounts must watch each name itself, because no combined
				// notification is raised.
				OnPropertyChanged("ImpSostPremiProdDichInteressi");
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? ImpSostPremiProdDichImportoEffTrat
		{
			get { return impsostpremiproddichimportoefftrat; }
			set
			{
				// Assigning null clears the stored amount and still raises the notification, so a
				// bound field sees the change from a number to empty.
				impsostpremiproddichimportoefftrat = value;
				OnPropertyChanged("ImpSostPremiProdDichImportoEffTrat");
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? ImpSostPremiProdConiugeImportoRimborsato
		{
			get { return impsostpremiprodconiugeimportorimborsato; }
			set
			{
				// The Coniuge amounts mirror the Dich ones in shape only. Each has its own field
				// and is never copied from or to its Dich counterpart here.
				impsostpremiprodconiugeimportorimborsato = value;
				OnPropertyChanged("ImpSostPremiProdConiugeImportoRimborsato");
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? ImpSostPremiProdConiugeImportoTrattenuto
		{
			get { return impsostpremiprodconiugeimportotrattenuto; }
			set
			{
				impsostpremiprodconiugeimportotrattenuto = value;
				OnPropertyChanged("ImpSostPremiProdConiugeImportoTrattenuto");
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? ImpSostPremiProdConiugeInteressi
		{
			get { return impsostpremiprodconiugeinteressi; }
			set
			{
				impsostpremiprodconiugeinteressi = value;
				OnPropertyChanged("ImpSostPremiProdConiugeInteressi");
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? ImpSostLocAquilaDichImpostaTrattenuta
		{
			get { return impsostlocaquiladichimpostatrattenuta; }
			set
			{
				// The ImpSostLocAquilaDich properties are interleaved with Cedolare properties in
				// this region. Their position has no effect on behaviour, since each setter stands
				// alone.
				impsostlocaquiladichimpostatrattenuta = value;
				OnPropertyChanged("ImpSostLocAquilaDichImpostaTrattenuta");
			}
		}

		/// <summary>
		/// This is the filer's cedolare refunded amount. Bridator interest, withheld and
		/// actually-withheld values are separate properties set independently.
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? CedolareDichiaranteImportoRimborsato
		{
			get { return cedolaredichiaranteimportorimborsato; }
			set
			{
				cedolaredichiaranteimportorimborsato = value;
				OnPropertyChanged("CedolareDichiaranteImportoRimborsato");
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? ImpSostLocAquilaDichInteressi
		{
			get { return impsostlocaquiladichinteressi; }
			set
			{
				impsostlocaquiladichinteressi = value;
				OnPropertyChanged("ImpSostLocAquilaDichInteressi");
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? CedolareDichiaranteInteressi
		{
			get { return cedolaredichiaranteinteressi; }
			set
			{
				// The setter applies no rounding, so digits beyond two decimal places are kept as
				// given: 1.005m is stored and returned as 1.005m.
				cedolaredichiaranteinteressi = value;
				OnPropertyChanged("CedolareDichiaranteInteressi");
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? ImpSostLocAquilaDichImportoRimborsato
		{
			get { return impsostlocaquiladichimportorimborsato; }
			set
			{
				impsostlocaquiladichimportorimborsato = value;
				OnPropertyChanged("ImpSostLocAquilaDichImportoRimborsato");
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? CedolareDichiaranteImportoTrattenuto
		{
			// Reading a property has no side effects and raises nothing. Only setters notify.
			get { return cedolaredichiaranteimportotrattenuto; }
			set
			{
				cedolaredichiaranteimportotrattenuto = value;
				OnPropertyChanged("CedolareDichiaranteImportoTrattenuto");
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? ImpSostLocAquilaDichImportoEffTratt
		{
			get { return impsostlocaquiladichimportoefftratt; }
			set
			{
				impsostlocaquiladichimportoefftratt = value;
				OnPropertyChanged("ImpSostLocAquilaDichImportoEffTratt");
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? CedolareDichiaranteEffTratt
		{
			get { return cedolaredichiaranteefftratt; }
			set
			{
				// CedolareDichiaranteEffTratt and CedolareDichiaranteImportoTrattenuto are
				// independent fields, so a caller that wants them to agree has to set both.
				cedolaredichiaranteefftratt = value;
				OnPropertyChanged("CedolareDichiaranteEffTratt");
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? ImpSostLocAquilaConiugeImpostaTrattenuta
		{
			get { return impsostlocaquilaconiugeimpostatrattenuta; }
			set
			{
				impsostlocaquilaconiugeimpostatrattenuta = value;
				OnPropertyChanged("ImpSostLocAquilaConiugeImpostaTrattenuta");
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? ImpSostLocAquilaConiugeInteressi
		{
			get { return impsostlocaquilaconiugeinteressi; }
			set
			{
				impsostlocaquilaconiugeinteressi = value;
				OnPropertyChanged("ImpSostLocAquilaConiugeInteressi");
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? ImpSostLocAquilaConiugeImportoRimborsato
		{
			get { return impsostlocaquilaconiugeimportorimborsato; }
			set
			{
				// Setting this before or after ImpSostLocAquilaConiugeImpostaTrattenuta gives the
				// same final state, because neither setter reads the other's field.
				impsostlocaquilaconiugeimportorimborsato = value;
				OnPropertyChanged("ImpSostLocAquilaConiugeImportoRimborsato");
			}
		}

		/// <summary>
		/// The attribute names a one-character limit, yet the setter stores any string, including
		/// null, "" or a longer one such as "AB", and announces it unchanged.
		/// </summary>
		[LunghezzaMax(1)]
		public string AssistenzaFiscaleTipoConguaglio
		{
			get { return assistenzafiscaletipoconguaglio; }
			set
			{
				assistenzafiscaletipoconguaglio = value;
				OnPropertyChanged("AssistenzaFiscaleTipoConguaglio");
			}
		}

		[LunghezzaMax(1)]
		public string AssistenzaFiscaleRettificativo
		{
			get { return assistenzafiscalerettificativo; }
			set
			{
				assistenzafiscalerettificativo = value;
				OnPropertyChanged("AssistenzaFiscaleRettificativo");
			}
		}

		public bool? AssistenzaFiscaleswIntegrativo
		{
			// A bool? holds three states, and null, true and false are all stored as given. Code
			// reading it must handle null separately, since the getter never turns null into
			// false.
			get { return assistenzafiscaleswintegrativo; }
			set
			{
				assistenzafiscaleswintegrativo = value;
				OnPropertyChanged("AssistenzaFiscaleswIntegrativo");
			}
		}

		public bool? AssistenzaFiscaleswMod730
		{
			get { return assistenzafiscaleswmod730; }
			set
			{
				assistenzafiscaleswmod730 = value;
				OnPropertyChanged("AssistenzaFiscaleswMod730");
			}
		}

		public short? SecondaRataAccIrpefDichMese
		{
			// The month is a short? with no range check, so 0, 13 or -1 are stored and announced
			// like any other month.
			get { return secondarataaccirpefdichmese; }
			set
			{
				secondarataaccirpefdichmese = value;
				OnPropertyChanged("SecondaRataAccIrpefDichMese");
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? SecondaRataAccIrpefDichImpostaTrat
		{
			get { return secondarataaccirpefdichimpostatrat; }
			set
			{
				secondarataaccirpefdichimpostatrat = value;
				OnPropertyChanged("SecondaRataAccIrpefDichImpostaTrat");
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? SecondaRataAccIrpefDichInteressi
		{
			get { return secondarataaccirpefdichinteressi; }
			set
			{
				secondarataaccirpefdichinteressi = value;
				OnPropertyChanged("SecondaRataAccIrpefDichInteressi");
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? SecondaRataAccIrpefIDichmportoRimborsato
		{
			get { return secondarataaccirpefidichmportorimborsato; }
			set
			{
				secondarataaccirpefidichmportorimborsato = value;
				// The string literal repeats the property name letter for letter, including bridator
				// unusual spelling. Any rename must change both together, or listeners waiting on
				// the new name will never be told of a change.
				OnPropertyChanged("SecondaRataAccIrpefIDichmportoRimborsato");
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? SecondaRataAccIrpefDichImportoEffTrat
		{
			get { return secondarataaccirpefdichimportoefftrat; }
			set
			{
				secondarataaccirpefdichimportoefftrat = value;
				OnPropertyChanged("SecondaRataAccIrpefDichImportoEffTrat");
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? SecondaRataCedolareIDichmportoRimborsato
		{
			get { return secondaratacedolareidichmportorimborsato; }
			set
			{
				secondaratacedolareidichmportorimborsato = value;
				// The literal matches the declared property name letter for letter, so a handler
				// that compares against nameof(SecondaRataCedolareIDichmportoRimborsato) still
				// matches.
				OnPropertyChanged("SecondaRataCedolareIDichmportoRimborsato");
			}
		}

		[LunghezzaMax(1)]
		public string SecondaRataAccIrpefDichEsito
		{
			// Esito values are single-character strings only by annotation. The setter keeps
			// whatever string arrives and leaves its meaning to the code that reads it.
			get { return secondarataaccirpefdichesito; }
			set
			{
				secondarataaccirpefdichesito = value;
				OnPropertyChanged("SecondaRataAccIrpefDichEsito");
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? SecondaRataCedolareDichImportoEffTrat
		{
			get { return secondaratacedolaredichimportoefftrat; }
			set
			{
				secondaratacedolaredichimportoefftrat = value;
				OnPropertyChanged("SecondaRataCedolareDichImportoEffTrat");
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? SecondaRataAccIrpefConiugeImpostaTrat
		{
			get { return secondarataaccirpefconiugeimpostatrat; }
			set
			{
				secondarataaccirpefconiugeimpostatrat = value;
				OnPropertyChanged("SecondaRataAccIrpefConiugeImpostaTrat");
			}
		}

		[LunghezzaMax(1)]
		public string SecondaRataCedolareDichEsito
		{
			get { return secondaratacedolaredichesito; }
			set
			{
				secondaratacedolaredichesito = value;
				OnPropertyChanged("SecondaRataCedolareDichEsito");
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? SecondaRataAccIrpefConiugeInteressi
		{
			get { return secondarataaccirpefconiugeinteressi; }
			set
			{
				secondarataaccirpefconiugeinteressi = value;
				OnPropertyChanged("SecondaRataAccIrpefConiugeInteressi");
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? SecondaRataCedolareConiugeImpostaTrat
		{
			get { return secondaratacedolareconiugeimpostatrat; }
			set
			{
				secondaratacedolareconiugeimpostatrat = value;
				OnPropertyChanged("SecondaRataCedolareConiugeImpostaTrat");
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? SecondaRataAccIrpefIConiugeImportoRimb
		{
			get { return secondarataaccirpeficoniugeimportorimb; }
			set
			{
				// This property and SecondaRataCedolareConiugeImportoRimb follow the same pattern
				// but write different fields, and neither one updates the other.
				secondarataaccirpeficoniugeimportorimb = value;
				OnPropertyChanged("SecondaRataAccIrpefIConiugeImportoRimb");
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? SecondaRataCedolareConiugeInteressi
		{
			get { return secondaratacedolareconiugeinteressi; }
			set
			{
				secondaratacedolareconiugeinteressi = value;
				OnPropertyChanged("SecondaRataCedolareConiugeInteressi");
			}
		}

		[LunghezzaMax(1)]
		public string SecondaRataAccIrpefConiugeEsito
		{
			get { return secondarataaccirpefconiugeesito; }
			set
			{
				secondarataaccirpefconiugeesito = value;
				OnPropertyChanged("SecondaRataAccIrpefConiugeEsito");
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? SecondaRataCedolareConiugeImportoRimb
		{
			get { return secondaratacedolareconiugeimportorimb; }
			set
			{
				secondaratacedolareconiugeimportorimb = value;
				OnPropertyChanged("SecondaRataCedolareConiugeImportoRimb");
			}
		}

		/// <summary>
		/// Rettifiche mese
		/// </summary>
		public short? RettificheMese
		{
			// RettificheMese is a short?, while RettificheSecRataAccIrpefMeseDich further down is
			// an int?. Copying the int one into this one needs an explicit cast, and a value above
			// 32767 does not fit in a short.
			get { return rettifichemese; }
			set
			{
				rettifichemese = value;
				OnPropertyChanged("RettificheMese");
			}
		}

		[LunghezzaMax(1)]
		public string SecondaRataCedolareConiugeEsito
		{
			get { return secondaratacedolareconiugeesito; }
			set
			{
				secondaratacedolareconiugeesito = value;
				OnPropertyChanged("SecondaRataCedolareConiugeEsito");
			}
		}
		
		/// <summary>
		/// Rettifiche importo trattenuto saldo imposta anno precedente dichiarante
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? RettificheImpTratSaldoIrpefAPDich
		{
			get { return rettificheimptratsaldoirpefapdich; }
			set
			{
				// The Rettifiche amounts are plain storage like the rest. Setting one raises a
				// notification under that name alone, and none of them is derived from the
				// SaldoIrpefAP or other amount properties in this region.
				rettificheimptratsaldoirpefapdich = value;
				OnPropertyChanged("RettificheImpTratSaldoIrpefAPDich");
			}
		}

		/// <summary>
		/// Rettifiche importo trattenuto saldo imposta anno precedente coniuge
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? RettificheImpTratSaldoIrpefAPConiuge
		{
			get { return rettificheimptratsaldoirpefapconiuge; }
			set
			{
				rettificheimptratsaldoirpefapconiuge = value;
				OnPropertyChanged("RettificheImpTratSaldoIrpefAPConiuge");
			}
		}

		/// <summary>
		/// Rettifiche importo trattenuto prima rata acconto imposta corrente dichiarante
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? RettificheImpTratPrimaRataAccIrpefDich
		{
			get { return rettificheimptratprimarataaccirpefdich; }
			set
			{
				rettificheimptratprimarataaccirpefdich = value;
				OnPropertyChanged("RettificheImpTratPrimaRataAccIrpefDich");
			}
		}

		/// <summary>
		/// Rettifiche importo trattenuto prima rata acconto imposta corrente coniuge
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? RettificheImpTratPrimaRataAccIrpefCon
		{
			get { return rettificheimptratprimarataaccirpefcon; }
			set
			{
				rettificheimptratprimarataaccirpefcon = value;
				OnPropertyChanged("RettificheImpTratPrimaRataAccIrpefCon");
			}
		}

		/// <summary>
		/// Rettifiche importo trattenuto addizionale regionale anno precedente dichiarante
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? RettificheImpTratAddRegionaleAPDich
		{
			get { return rettificheimptrataddregionaleapdich; }
			set
			{
				rettificheimptrataddregionaleapdich = value;
				OnPropertyChanged("RettificheImpTratAddRegionaleAPDich");
			}
		}

		/// <summary>
		/// Rettifiche importo trattenuto addizionale regionale anno precedente coniuge
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? RettificheImpTratAddRegionaleAPConiuge
		{
			get { return rettificheimptrataddregionaleapconiuge; }
			set
			{
				rettificheimptrataddregionaleapconiuge = value;
				OnPropertyChanged("RettificheImpTratAddRegionaleAPConiuge");
			}
		}

		/// <summary>
		/// Rettifiche importo trattenuto saldo addizionale comunale annoo precedente dichiarante
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? RettificheImpTratSaldoAddComunAPDich
		{
			get { return rettificheimptratsaldoaddcomunapdich; }
			set
			{
				// The Dich and Coniuge variants of each Rettifiche amount are separate fields.
				// Clearing one to null leaves the other holding its value.
				rettificheimptratsaldoaddcomunapdich = value;
				OnPropertyChanged("RettificheImpTratSaldoAddComunAPDich");
			}
		}

		/// <summary>
		/// Rettifiche importo trattenuto saldo addizionale comunale annoo precedente coniuge
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? RettificheImpTratSaldoAddComunAPConiuge
		{
			get { return rettificheimptratsaldoaddcomunapconiuge; }
			set
			{
				rettificheimptratsaldoaddcomunapconiuge = value;
				OnPropertyChanged("RettificheImpTratSaldoAddComunAPConiuge");
			}
		}

		/// <summary>
		/// Rettifiche importo trattenuto acconto addizionale comunale corrente dichiarante
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? RettificheImpTratAccontoAddComunDich
		{
			get { return rettificheimptrataccontoaddcomundich; }
			set
			{
				rettificheimptrataccontoaddcomundich = value;
				OnPropertyChanged("RettificheImpTratAccontoAddComunDich");
			}
		}

		/// <summary>
		/// Rettifiche importo trattenuto acconto addizionale comunale corrente coniuge
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? RettificheImpTratAccontoAddComunConiuge
		{
			get { return rettificheimptrataccontoaddcomunconiuge; }
			set
			{
				rettificheimptrataccontoaddcomunconiuge = value;
				OnPropertyChanged("RettificheImpTratAccontoAddComunConiuge");
			}
		}

		/// <summary>
		/// Rettifiche importo trattenuto acconto imposta sostitutiva corrente dichiarante
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? RettificheImpTratAccontoTassSeparataDich
		{
			get { return rettificheimptrataccontotassseparatadich; }
			set
			{
				rettificheimptrataccontotassseparatadich = value;
				OnPropertyChanged("RettificheImpTratAccontoTassSeparataDich");
			}
		}

		/// <summary>
		/// Rettifiche importo trattenuto acconto imposta sostitutiva corrente coniuge
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? RettificheImpTratAccontoTassSeparataCon
		{
			get { return rettificheimptrataccontotassseparatacon; }
			set
			{
				rettificheimptrataccontotassseparatacon = value;
				OnPropertyChanged("RettificheImpTratAccontoTassSeparataCon");
			}
		}

		/// <summary>
		/// Rettifiche importo trattenuto tassa sostitutiva dichiarante
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? RettificheImpTratImpostaSostDich
		{
			get { return rettificheimptratimpostasostdich; }
			set
			{
				rettificheimptratimpostasostdich = value;
				OnPropertyChanged("RettificheImpTratImpostaSostDich");
			}
		}

		/// <summary>
		/// Rettifiche importo trattenuto tassa sostitutiva coniuge
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? RettificheImpTratImpostaSostConiuge
		{
			get { return rettificheimptratimpostasostconiuge; }
			set
			{
				rettificheimptratimpostasostconiuge = value;
				OnPropertyChanged("RettificheImpTratImpostaSostConiuge");
			}
		}

		/// <summary>
		/// Rettifiche importo trattenuto locazioni L'Aquila dichiarante
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? RettificheImpTratLocazioniAquilaDich
		{
			get { return rettificheimptratlocazioniaquiladich; }
			set
			{
				// The L'Aquila Rettifiche amounts for Dich and Coniuge are set independently and
				// raise separate notifications, even though their names differ only in the last
				// word.
				rettificheimptratlocazioniaquiladich = value;
				OnPropertyChanged("RettificheImpTratLocazioniAquilaDich");
			}
		}

		/// <summary>
		/// Rettifiche cedolare secca dichiarante
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? RettificheCedolareSeccaDichiarante
		{
			get { return rettifichecedolareseccadichiarante; }
			set
			{
				rettifichecedolareseccadichiarante = value;
				OnPropertyChanged("RettificheCedolareSeccaDichiarante");
			}
		}

		/// <summary>
		/// Rettifiche importo trattenuto locazioni L'Aquila coniuge
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? RettificheImpTratLocazioniAquilaConiuge
		{
			get { return rettificheimptratlocazioniaquilaconiuge; }
			set
			{
				rettificheimptratlocazioniaquilaconiuge = value;
				OnPropertyChanged("RettificheImpTratLocazioniAquilaConiuge");
			}
		}

		/// <summary>
		/// Rettifiche cedolare secca conuige
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? RettificheCedolareSeccaConiuge
		{
			get { return rettifichecedolareseccaconiuge; }
			set
			{
				rettifichecedolareseccaconiuge = value;
				OnPropertyChanged("RettificheCedolareSeccaConiuge");
			}
		}

		/// <summary>
		/// Rettifiche mese dichiarante
		/// </summary>
		public int? RettificheSecRataAccIrpefMeseDich
		{
			get { return rettifichesecrataaccirpefmesedich; }
			set
			{
				// Unlike the short? month properties above, this month is an int?. It has no range
				// check either, so any int or null is stored.
				rettifichesecrataaccirpefmesedich = value;
				OnPropertyChanged("RettificheSecRataAccIrpefMeseDich");
			}
		}

		/// <summary>
		/// Rettifiche prima rata cedolare dichiarante
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? RettifichePrimaRataCedolareDichiarante
		{
			get { return rettificheprimaratacedolaredichiarante; }
			set
			{
				rettificheprimaratacedolaredichiarante = value;
				OnPropertyChanged("RettifichePrimaRataCedolareDichiarante");
			}
		}

		/// <summary>
		/// Rettifiche importo trattenuto per seconda rata acconto imposta corrente dichiarante
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? RettificheSecRataAccIrpefImpTrattDich
		{
			get { return rettifichesecrataaccirpefimptrattdich; }
			set
			{
				rettifichesecrataaccirpefimptrattdich = value;
				OnPropertyChanged("RettificheSecRataAccIrpefImpTrattDich");
			}
		}

		/// <summary>
		/// Rettifiche prima rata cedolare coniuge
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? RettifichePrimaRataCedolareConiuge
		{
			get { return rettificheprimaratacedolareconiuge; }
			set
			{
				rettificheprimaratacedolareconiuge = value;
				OnPropertyChanged("RettifichePrimaRataCedolareConiuge");
			}
		}

		/// <summary>
		/// Rettifiche contributo di solidarietà dichiarante
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? RettificheContribSolidDichiarante
		{
			get { return rettifichecontribsoliddichiarante; }
			set
			{
				// As with every amount here, the contribution value is kept exactly as assigned,
				// with no link to the Cedolare or AccIrpef Rettifiche on either side of it.
				rettifichecontribsoliddichiarante = value;
				OnPropertyChanged("RettificheContribSolidDichiarante");
			}
		}

		/// <summary>
		/// Rettifiche importo trattenuto per seconda rata acconto imposta corrente coniuge
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? RettificheSecRataAccIrpefImpTrattConiuge
		{
			get { return rettifichesecrataaccirpefimptrattconiuge; }
			set
			{
				rettifichesecrataaccirpefimptrattconiuge = value;
				OnPropertyChanged("RettificheSecRataAccIrpefImpTrattConiuge");
			}
		}

		/// <summary>
		/// Rettifiche contributo di solidarietà coniuge
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? RettificheContribSolidConiuge
		{
			get { return rettifichecontribsolidconiuge; }
			set
			{
				rettifichecontribsolidconiuge = value;
				OnPropertyChanged("RettificheContribSolidConiuge");
			}
		}

		/// <summary>
		/// Rettifiche seconda rata cedolare dichiarante
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? RettificheSecondaRataCedolareDichiarante
		{
			get { return rettifichesecondaratacedolaredichiarante; }
			set
			{
				rettifichesecondaratacedolaredichiarante = value;
				OnPropertyChanged("RettificheSecondaRataCedolareDichiarante");
			}
		}

		[LunghezzaMax(1)]
		public string AssistenzaFiscaleEsitoConguagli
		{
			get { return assistenzafiscaleesitoconguagli; }
			set
			{
				// This one-character code sits among the Rettifiche amounts but follows the same
				// store-then-notify pattern, with no check on length or content.
				assistenzafiscaleesitoconguagli = value;
				OnPropertyChanged("AssistenzaFiscaleEsitoConguagli");
			}
		}

		/// <summary>
		/// Rettifiche seconda rata cedolare coniuge
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? RettificheSecondaRataCedolareConiuge
		{
			get { return rettifichesecondaratacedolareconiuge; }
			set
			{
				rettifichesecondaratacedolareconiuge = value;
				OnPropertyChanged("RettificheSecondaRataCedolareConiuge");
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? SaldoIrpefAPDichNonRimborsato
		{
			get { return saldoirpefapdichnonrimborsato; }
			set
			{
				// The NonRimborsato and NonTrattenuto amounts are stored values, not computed from
				// the Rettifiche or Importo properties. Changing those properties leaves these
				// untouched and raises no notification under these names.
				saldoirpefapdichnonrimborsato = value;
				OnPropertyChanged("SaldoIrpefAPDichNonRimborsato");
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? SaldoIrpefAPDichNonTrattenuto
		{
			get { return saldoirpefapdichnontrattenuto; }
			set
			{
				saldoirpefapdichnontrattenuto = value;
				OnPropertyChanged("SaldoIrpefAPDichNonTrattenuto");
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? SaldoIrpefAPConiugeNonRimborsato
		{
			get { return saldoirpefapconiugenonrimborsato; }
			set
			{
				saldoirpefapconiugenonrimborsato = value;
				OnPropertyChanged("SaldoIrpefAPConiugeNonRimborsato");
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? SaldoIrpefAPConiugeNonTrattenuto
		{
			get { return saldoirpefapconiugenontrattenuto; }
			set
			{
				saldoirpefapconiugenontrattenuto = value;
				OnPropertyChanged("SaldoIrpefAPConiugeNonTrattenuto");
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? AddRegionaleDichNonRimborsato
		{
			get { return addregionaledichnonrimborsato; }
			set
			{
				addregionaledichnonrimborsato = value;
				OnPropertyChanged("AddRegionaleDichNonRimborsato");
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? PrimaRataAccIrpefDichNonTrattenuto
		{
			get { return primarataaccirpefdichnontrattenuto; }
			set
			{
				// Setting this Dich amount does nothing to the Coniuge NonRimborsato and
				// NonTrattenuto fields that follow. Each of the three keeps its own value.
				primarataaccirpefdichnontrattenuto = value;
				OnPropertyChanged("PrimaRataAccIrpefDichNonTrattenuto");
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? PrimaRataAccIrpefConiugeNonRimborsato
		{
			get { return primarataaccirpefconiugenonrimborsato; }
			set
			{
				primarataaccirpefconiugenonrimborsato = value;
				OnPropertyChanged("PrimaRataAccIrpefConiugeNonRimborsato");
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? PrimaRataAccIrpefConiugeNonTrattenuto
		{
			get { return primarataaccirpefconiugenontrattenuto; }
			set
			{
				primarataaccirpefconiugenontrattenuto = value;
				OnPropertyChanged("PrimaRataAccIrpefConiugeNonTrattenuto");
			}
		}

		/// <summary>
		/// This sits beside AddRegionaleDichNonRimborsato as a separate field. Each keeps bridator own
		/// value, and setting one never updates the other.
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? AddRegionaleAPDichNonRimborsato
		{
			get { return addregionaleapdichnonrimborsato; }
			set
			{
				addregionaleapdichnonrimborsato = value;
				OnPropertyChanged("AddRegionaleAPDichNonRimborsato");
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? CedolareSeccaConiugeImpRimborsato
		{
			get { return cedolareseccaconiugeimprimborsato; }
			set
			{
				// The CedolareSeccaConiuge and CedolareConiuge amounts each own a field. Setting
				// CedolareConiugeImpostaTrat does not touch CedolareSeccaConiugeImpRimborsato or
				// CedolareSeccaConiugeInteressi.
				cedolareseccaconiugeimprimborsato = value;
				OnPropertyChanged("CedolareSeccaConiugeImpRimborsato");
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? CedolareConiugeImpostaTrat
		{
			get { return cedolareconiugeimpostatrat; }
			set
			{
				cedolareconiugeimpostatrat = value;
				OnPropertyChanged("CedolareConiugeImpostaTrat");
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? CedolareSeccaConiugeInteressi
		{
			get { return cedolareseccaconiugeinteressi; }
			set
			{
				// The last setter in the region behaves like the first: the field is assigned,
				// then a single notification is raised under this property's own name.
				cedolareseccaconiugeinteressi = value;
				OnPropertyChanged("CedolareSeccaConiugeInteressi");
			}
		}

		#endregion
	}
}
