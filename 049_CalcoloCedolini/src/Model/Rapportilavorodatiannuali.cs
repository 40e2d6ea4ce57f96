/*
 * Stores a set of values tied to one IdRapportoLavoro and one Anno. The values are integer keys,
 * nullable decimal amounts and counts, and one string, each kept in a private field behind a
 * public property. Every setter writes its field and then calls the inherited OnPropertyChanged
 * with the property name as a string literal, so each assignment is reported through the base
 * class. No property checks, rounds or relates its value to another. Any rule about ranges, digits
 * or matching pairs lives with the callers and with the Libreria attributes placed on some
 * properties.
 */
using Libreria;


namespace CalcoloCedolini.Model

{
    /// <summary>
    /// Derives from ZENRELORModel, which supplies the OnPropertyChanged method every setter here
    /// calls. The class declares no constructor and no field initialisers, so until something
    /// assigns them Id, IdRapportoLavoro and Anno read 0, while StatoEstero and every nullable
    /// field read null.
    /// </summary>
    public class Rapportilavorodatiannuali : ZENRELORModel


    {

        #region "properties"
        /// <summary>
        /// id, idrapportolavoro and anno are plain int, so unlike the later fields they cannot be
        /// null: an unset key reads as 0 rather than as missing.
        /// </summary>
        private int id;
        private int idrapportolavoro;
        private int anno;
        /// <summary>
        /// From here on most fields are nullable, which keeps a null apart from a stored 0. A
        /// caller summing them has to coalesce, because under C# lifted arithmetic 10.50m + null
        /// yields null rather than 10.50m.
        /// </summary>
        private decimal? ferieresidue;
        private decimal? permessiresidui;
        private decimal? imponibileannoprecedente;
        private decimal? imponibile2anniprecedenti;
        private decimal? anticipitfr;
        private decimal? ritenuteanticipitfr;
        private decimal? accontitfr;
        private decimal? ritenuteaccontitfr;
        private decimal? accantonamentoazienda;
        private decimal? accantonamentofondi;
        private decimal? accantonamentotesoreria;
        private decimal? accantonamentosolidarieta;
        private decimal? rivalutazioninetteassoggettate;
        /// <summary>
        /// The 2001 figures are split by type: the full-time one is an int? and holds whole numbers
        /// only, while the two part-time ones are decimal? and can hold fractions.
        /// </summary>
        private int? mesianzianita2001tempopieno;
        private decimal? mesianzianita2001tempoparziale;
        private decimal? mesianzianita2001tempoparzialeutili;
        private decimal? addizionaleregionaleannoprecedente;
        private int? rateaddizionaleregionaleannoprecedente;
        private decimal? addizionalecomunaleannoprecedente;
        private int? rateaddizionalecomunaleannoprecedente;
        private decimal? accontoaddizionalecomunale;
        private int? rateaccontoaddizionalecomunale;
        private decimal? mesiquattordicesima;
        /// <summary>
        /// statoestero is the only reference-type field; the setter stores null, an empty string or
        /// any other text unchanged, and these stay distinct values.
        /// </summary>
        private string statoestero;
        private decimal? redditoestero;
        private decimal? impostaestero;
        private decimal? bonusdl32020annoprecedente;
        private int? ratebonusdl32020annoprecedente;

        /// <summary>
        /// Id
        /// </summary>
        public int Id
		{
			// Reading any property only returns the field; notifications come from the setters
			// alone.
			get { return id; }
			set 
			{ 
				id = value;
                // The notification is raised on every assignment, including when the new value
                // equals the old one, because the setter writes without comparing first.
                OnPropertyChanged("Id");
			}
		}

        /// <summary>
        /// IdRapportoLavoro
        /// </summary>
        public int IdRapportoLavoro
		{
			get { return idrapportolavoro; }
			set 
			{ 
				idrapportolavoro = value;
                // Only the number is stored; nothing here loads or checks a record with that id,
                // so an unknown id or 0 is accepted as is.
                OnPropertyChanged("IdRapportoLavoro");
			}
		}

        /// <summary>
        /// Anno
        /// </summary>
        public int Anno
		{
			get { return anno; }
			set 
			{ 
				anno = value;
                // Anno accepts any int, including 0 or a negative value, since this setter
                // performs no range check.
                OnPropertyChanged("Anno");
			}
		}

		/// <summary>
		/// The Libreria attribute pairs are the only per-property metadata in the class: 4 and 2
		/// here and on PermessiResidui, 6 and 2 on the amounts below, and 3 and 3 on the two
		/// part-time figures. The setter neither rounds nor rejects a value outside these figures,
		/// so any code that honours them must read the attributes itself.
		/// </summary>
		[Libreria.CifreIntere(4)]
		[Libreria.CifreDecimali(2)]
        /// <summary>
        /// FerieResidue
        /// </summary>
        public decimal? FerieResidue
		{
			get { return ferieresidue; }
			set 
			{ 
				ferieresidue = value;
                OnPropertyChanged("FerieResidue");
			}
		}

		[Libreria.CifreIntere(4)]
		[Libreria.CifreDecimali(2)]
        /// <summary>
        /// PermessiResidui
        /// </summary>
        public decimal? PermessiResidui
		{
			get { return permessiresidui; }
			set 
			{ 
				permessiresidui = value;
                OnPropertyChanged("PermessiResidui");
			}
		}

		/// <summary>
		/// ImponibileAnnoPrecedente and Imponibile2AnniPrecedenti are stored independently, so
		/// setting one never shifts or copies a value into the other.
		/// </summary>
		[Libreria.CifreIntere(6)]
		[Libreria.CifreDecimali(2)]
        /// <summary>
        /// ImponibileAnnoPrecedente
        /// </summary>
        public decimal? ImponibileAnnoPrecedente
		{
			get { return imponibileannoprecedente; }
			set 
			{ 
				imponibileannoprecedente = value;
                OnPropertyChanged("ImponibileAnnoPrecedente");
			}
		}

		[Libreria.CifreIntere(6)]
		[Libreria.CifreDecimali(2)]
        /// <summary>
        /// Imponibile2AnniPrecedenti
        /// </summary>
        public decimal? Imponibile2AnniPrecedenti
		{
			get { return imponibile2anniprecedenti; }
			set 
			{ 
				imponibile2anniprecedenti = value;
                OnPropertyChanged("Imponibile2AnniPrecedenti");
			}
		}

		/// <summary>
		/// The TFR pairs, AnticipiTfr with RitenuteAnticipiTfr and AccontiTfr with
		/// RitenuteAccontiTfr, are not linked in code. A withholding can be set with no matching
		/// amount, or above it, and the class keeps both.
		/// </summary>
		[Libreria.CifreIntere(6)]
		[Libreria.CifreDecimali(2)]
        /// <summary>
        /// AnticipiTfr
        /// </summary>
        public decimal? AnticipiTfr
		{
			get { return anticipitfr; }
			set 
			{ 
				anticipitfr = value;
                OnPropertyChanged("AnticipiTfr");
			}
		}

		[Libreria.CifreIntere(6)]
		[Libreria.CifreDecimali(2)]
        /// <summary>
        /// RitenuteAnticipiTfr
        /// </summary>
        public decimal? RitenuteAnticipiTfr
		{
			get { return ritenuteanticipitfr; }
			set 
			{ 
				ritenuteanticipitfr = value;
                OnPropertyChanged("RitenuteAnticipiTfr");
			}
		}

		[Libreria.CifreIntere(6)]
		[Libreria.CifreDecimali(2)]
        /// <summary>
        /// AccontiTfr
        /// </summary>
        public decimal? AccontiTfr
		{
			get { return accontitfr; }
			set 
			{ 
				accontitfr = value;
                OnPropertyChanged("AccontiTfr");
			}
		}

		[Libreria.CifreIntere(6)]
		[Libreria.CifreDecimali(2)]
        /// <summary>
        /// RitenuteAccontiTfr
        /// </summary>
        public decimal? RitenuteAccontiTfr
		{
			get { return ritenuteaccontitfr; }
			set 
			{ 
				ritenuteaccontitfr = value;
                OnPropertyChanged("RitenuteAccontiTfr");
			}
		}

		/// <summary>
		/// The four Accantonamento properties share the 6 and 2 attribute pair and the same
		/// store-then-notify setter; none is derived from the others or from a total.
		/// </summary>
		[Libreria.CifreIntere(6)]
		[Libreria.CifreDecimali(2)]
        /// <summary>
        /// AccantonamentoAzienda
        /// </summary>
        public decimal? AccantonamentoAzienda
		{
			get { return accantonamentoazienda; }
			set 
			{ 
				accantonamentoazienda = value;
                OnPropertyChanged("AccantonamentoAzienda");
			}
		}

		[Libreria.CifreIntere(6)]
		[Libreria.CifreDecimali(2)]
        /// <summary>
        /// AccantonamentoFondi
        /// </summary>
        public decimal? AccantonamentoFondi
		{
			get { return accantonamentofondi; }
			set 
			{ 
				accantonamentofondi = value;
                OnPropertyChanged("AccantonamentoFondi");
			}
		}

		[Libreria.CifreIntere(6)]
		[Libreria.CifreDecimali(2)]
        /// <summary>
        /// AccantonamentoTesoreria
        /// </summary>
        public decimal? AccantonamentoTesoreria
		{
			get { return accantonamentotesoreria; }
			set 
			{ 
				accantonamentotesoreria = value;
                OnPropertyChanged("AccantonamentoTesoreria");
			}
		}

		[Libreria.CifreIntere(6)]
		[Libreria.CifreDecimali(2)]
        /// <summary>
        /// AccantonamentoSolidarieta
        /// </summary>
        public decimal? AccantonamentoSolidarieta
		{
			get { return accantonamentosolidarieta; }
			set 
			{ 
				accantonamentosolidarieta = value;
                OnPropertyChanged("AccantonamentoSolidarieta");
			}
		}

		[Libreria.CifreIntere(6)]
		[Libreria.CifreDecimali(2)]
        /// <summary>
        /// RivalutazioniNetteAssoggettate
        /// </summary>
        public decimal? RivalutazioniNetteAssoggettate
		{
			get { return rivalutazioninetteassoggettate; }
			set 
			{ 
				rivalutazioninetteassoggettate = value;
                OnPropertyChanged("RivalutazioniNetteAssoggettate");
			}
		}

        /// <summary>
        /// MesiAnzianita2001TempoPieno
        /// </summary>
        public int? MesiAnzianita2001TempoPieno
		{
			// This int? carries no Libreria digit attributes, unlike the two decimal part-time
			// figures that follow.
			get { return mesianzianita2001tempopieno; }
			set 
			{ 
				mesianzianita2001tempopieno = value;
                OnPropertyChanged("MesiAnzianita2001TempoPieno");
			}
		}

		/// <summary>
		/// CifreIntere(3) with CifreDecimali(3) allows a third decimal place here, one more than
		/// the money amounts in this class carry.
		/// </summary>
		[Libreria.CifreIntere(3)]
		[Libreria.CifreDecimali(3)]
        /// <summary>
        /// MesiAnzianita2001TempoParziale
        /// </summary>
        public decimal? MesiAnzianita2001TempoParziale
		{
			get { return mesianzianita2001tempoparziale; }
			set 
			{ 
				mesianzianita2001tempoparziale = value;
                OnPropertyChanged("MesiAnzianita2001TempoParziale");
			}
		}

		[Libreria.CifreIntere(3)]
		[Libreria.CifreDecimali(3)]
        /// <summary>
        /// MesiAnzianita2001TempoParzialeUtili
        /// </summary>
        public decimal? MesiAnzianita2001TempoParzialeUtili
		{
			get { return mesianzianita2001tempoparzialeutili; }
			set 
			{ 
				mesianzianita2001tempoparzialeutili = value;
                OnPropertyChanged("MesiAnzianita2001TempoParzialeUtili");
			}
		}

        /// <summary>
        /// AddizionaleRegionaleAnnoPrecedente
        /// </summary>
        public decimal? AddizionaleRegionaleAnnoPrecedente
		{
			// Amounts such as this one come in pairs with an int? instalment count, so the amount
			// and bridator count are stored separately. Either one can be null on bridator own, and code
			// that divides the amount by the count has to handle a null count or a count of zero.
			get { return addizionaleregionaleannoprecedente; }
			set 
			{ 
				addizionaleregionaleannoprecedente = value;
                OnPropertyChanged("AddizionaleRegionaleAnnoPrecedente");
			}
		}

        /// <summary>
        /// RateAddizionaleRegionaleAnnoPrecedente
        /// </summary>
        public int? RateAddizionaleRegionaleAnnoPrecedente
		{
			get { return rateaddizionaleregionaleannoprecedente; }
			set 
			{ 
				rateaddizionaleregionaleannoprecedente = value;
                OnPropertyChanged("RateAddizionaleRegionaleAnnoPrecedente");
			}
		}

        /// <summary>
        /// AddizionaleComunaleAnnoPrecedente
        /// </summary>
        public decimal? AddizionaleComunaleAnnoPrecedente
		{
			// The comunale side has two amount and count pairs: this one with
			// RateAddizionaleComunaleAnnoPrecedente, and AccontoAddizionaleComunale with
			// RateAccontoAddizionaleComunale. The class keeps all four values apart and never sums
			// or splits either pair.
			get { return addizionalecomunaleannoprecedente; }
			set 
			{ 
				addizionalecomunaleannoprecedente = value;
                OnPropertyChanged("AddizionaleComunaleAnnoPrecedente");
			}
		}

        /// <summary>
        /// RateAddizionaleComunaleAnnoPrecedente
        /// </summary>
        public int? RateAddizionaleComunaleAnnoPrecedente
		{
			get { return rateaddizionalecomunaleannoprecedente; }
			set 
			{ 
				rateaddizionalecomunaleannoprecedente = value;
                OnPropertyChanged("RateAddizionaleComunaleAnnoPrecedente");
			}
		}

        /// <summary>
        /// AccontoAddizionaleComunale
        /// </summary>
        public decimal? AccontoAddizionaleComunale
		{
			get { return accontoaddizionalecomunale; }
			set 
			{ 
				accontoaddizionalecomunale = value;
                OnPropertyChanged("AccontoAddizionaleComunale");
			}
		}

        /// <summary>
        /// RateAccontoAddizionaleComunale
        /// </summary>
        public int? RateAccontoAddizionaleComunale
		{
			get { return rateaccontoaddizionalecomunale; }
			set 
			{ 
				rateaccontoaddizionalecomunale = value;
                OnPropertyChanged("RateAccontoAddizionaleComunale");
			}
		}

        /// <summary>
        /// MesiQuattordicesima
        /// </summary>
        public decimal? MesiQuattordicesima
		{
			// MesiQuattordicesima is decimal? with no digit attributes, so a fractional value such
			// as 7.5 is stored exactly as given.
			get { return mesiquattordicesima; }
			set 
			{ 
				mesiquattordicesima = value;
                OnPropertyChanged("MesiQuattordicesima");
			}
		}

        /// <summary>
        /// StatoEstero
        /// </summary>
        public string StatoEstero
		{
			get { return statoestero; }
			set 
			{ 
				statoestero = value;
                OnPropertyChanged("StatoEstero");
			}
		}

        /// <summary>
        /// RedditoEstero
        /// </summary>
        public decimal? RedditoEstero
		{
			// RedditoEstero and ImpostaEstero are separate nullable amounts with no attributes,
			// and nothing ties them to StatoEstero, so either can be set while StatoEstero is
			// null.
			get { return redditoestero; }
			set 
			{ 
				redditoestero = value;
                OnPropertyChanged("RedditoEstero");
			}
		}

        /// <summary>
        /// ImpostaEstero
        /// </summary>
        public decimal? ImpostaEstero
		{
			get { return impostaestero; }
			set 
			{ 
				impostaestero = value;
                OnPropertyChanged("ImpostaEstero");
			}
		}

        /// <summary>
        /// BonusDL32020AnnoPrecedente
        /// </summary>
        public decimal? BonusDL32020AnnoPrecedente
		{
			get { return bonusdl32020annoprecedente; }
			set 
			{ 
				bonusdl32020annoprecedente = value;
                OnPropertyChanged("BonusDL32020AnnoPrecedente");
			}
		}

        /// <summary>
        /// RateBonusDL32020AnnoPrecedente
        /// </summary>
        public int? RateBonusDL32020AnnoPrecedente
		{
			// This count is stored without reference to BonusDL32020AnnoPrecedente, so for example
			// an amount of 120.00 with a count of 0 is accepted and kept as set.
			get { return ratebonusdl32020annoprecedente; }
			set 
			{ 
				ratebonusdl32020annoprecedente = value;
                OnPropertyChanged("RateBonusDL32020AnnoPrecedente");
			}
		}



        #endregion
    }
}
