/*
 * Holds one Lddettaglio770 record's withheld, refunded and suspended tax amounts, flags, codes and
 * small integers as bindable nullable properties. Each property reads its backing field, and its
 * setter writes that field and then calls OnPropertyChanged with the property's own name, so
 * listeners hear of every assignment. Decimal amounts carry CifreIntere(7) and CifreDecimali(2),
 * strings carry LunghezzaMax, and the class implements IDataErrorInfo. The accessors do no checks
 * or conversions, so any use of those limits happens outside them. No property here derives its
 * value from another, so callers can set them in any order.
 */
using Libreria;

namespace DichiarazioniAnnuali.Model
{
    public partial class Lddettaglio770 : ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        /// <summary>
        /// The setter writes the field before it raises the notification, so a handler that reads
        /// AddRegionaleAPDichNonTrattenuto during OnPropertyChanged sees the new value, not the old
        /// one.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? AddRegionaleAPDichNonTrattenuto { get => addregionaleapdichnontrattenuto; set { addregionaleapdichnontrattenuto = value; OnPropertyChanged("AddRegionaleAPDichNonTrattenuto"); } }
        /// <summary>
        /// Null stands for an absent amount and is distinct from 0m. Assigning null is stored and
        /// notified like any other value, so code that sums these amounts has to decide how to
        /// treat null.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? AddRegionaleAPConiugeNonRimborsato { get => addregionaleapconiugenonrimborsato; set { addregionaleapconiugenonrimborsato = value; OnPropertyChanged("AddRegionaleAPConiugeNonRimborsato"); } }
        /// <summary>
        /// The notification fires on every assignment, even when the new value equals the stored
        /// one, so setting 150.00m twice in a row raises two change events.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? AddRegionaleAPConiugeNonTrattenuto { get => addregionaleapconiugenontrattenuto; set { addregionaleapconiugenontrattenuto = value; OnPropertyChanged("AddRegionaleAPConiugeNonTrattenuto"); } }
        /// <summary>
        /// The literal passed to OnPropertyChanged must match the property name exactly, because
        /// listeners that look the property up by that name would otherwise miss the change.
        /// Renaming the property means renaming the string as well.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? AccontoAddComunDichNonRimborsato { get => accontoaddcomundichnonrimborsato; set { accontoaddcomundichnonrimborsato = value; OnPropertyChanged("AccontoAddComunDichNonRimborsato"); } }
        /// <summary>
        /// The attributes only declare seven integer digits and two decimals. This setter does not
        /// round or reject, so a value such as 12345678.999m is stored unchanged.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? AccontoAddComunDichNonTrattenuto { get => accontoaddcomundichnontrattenuto; set { accontoaddcomundichnontrattenuto = value; OnPropertyChanged("AccontoAddComunDichNonTrattenuto"); } }
        /// <summary>
        /// Dichiarante and Coniuge amounts are held in separate fields. Changing one never adjusts
        /// the other, and nothing here keeps a combined figure in step.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? AccontoAddComunConiugeNonRimborsato { get => accontoaddcomunconiugenonrimborsato; set { accontoaddcomunconiugenonrimborsato = value; OnPropertyChanged("AccontoAddComunConiugeNonRimborsato"); } }
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? AccontoAddComunConiugeNonTrattenuto { get => accontoaddcomunconiugenontrattenuto; set { accontoaddcomunconiugenontrattenuto = value; OnPropertyChanged("AccontoAddComunConiugeNonTrattenuto"); } }
        /// <summary>
        /// These Saldo amounts sit beside the Acconto amounts above but are fully independent.
        /// Updating an Acconto field leaves every Saldo field untouched.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? SaldoAddComunAPDichNonRimborsato { get => saldoaddcomunapdichnonrimborsato; set { saldoaddcomunapdichnonrimborsato = value; OnPropertyChanged("SaldoAddComunAPDichNonRimborsato"); } }
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? SaldoAddComunAPDichNonTrattenuto { get => saldoaddcomunapdichnontrattenuto; set { saldoaddcomunapdichnontrattenuto = value; OnPropertyChanged("SaldoAddComunAPDichNonTrattenuto"); } }
        /// <summary>
        /// As with every amount in this part, the sign is whatever the caller supplies. A negative
        /// value such as -10.00m is stored and notified without complaint.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? SaldoAddComunAPConiugeNonRimborsato { get => saldoaddcomunapconiugenonrimborsato; set { saldoaddcomunapconiugenonrimborsato = value; OnPropertyChanged("SaldoAddComunAPConiugeNonRimborsato"); } }
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? SaldoAddComunAPConiugeNonTrattenuto { get => saldoaddcomunapconiugenontrattenuto; set { saldoaddcomunapconiugenontrattenuto = value; OnPropertyChanged("SaldoAddComunAPConiugeNonTrattenuto"); } }
        /// <summary>
        /// The NonRimborsato and NonTrattenuto amounts for the same instalment are separate fields.
        /// Setting one does not clear or recompute the other, so callers must write both when both
        /// change.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? SecondaRataAccIrpefDichNonRimborsato { get => secondarataaccirpefdichnonrimborsato; set { secondarataaccirpefdichnonrimborsato = value; OnPropertyChanged("SecondaRataAccIrpefDichNonRimborsato"); } }
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? SecondaRataAccIrpefDichNonTrattenuto { get => secondarataaccirpefdichnontrattenuto; set { secondarataaccirpefdichnontrattenuto = value; OnPropertyChanged("SecondaRataAccIrpefDichNonTrattenuto"); } }
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? SecondaRataAccIrpefConiugeNonRimborsato { get => secondarataaccirpefconiugenonrimborsato; set { secondarataaccirpefconiugenonrimborsato = value; OnPropertyChanged("SecondaRataAccIrpefConiugeNonRimborsato"); } }
        /// <summary>
        /// Tax and interest for this instalment are kept in two fields, this one and
        /// SecondaRataCedolareDichInteressi. No total is computed here, so a caller that needs
        /// 100.00 plus 2.50 has to add them itself.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? SecondaRataCedolareDichImpostaTrat { get => secondaratacedolaredichimpostatrat; set { secondaratacedolaredichimpostatrat = value; OnPropertyChanged("SecondaRataCedolareDichImpostaTrat"); } }
        /// <summary>
        /// The interest amount is independent of the tax amount above. Nulling the tax leaves the
        /// interest value in place.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? SecondaRataCedolareDichInteressi { get => secondaratacedolaredichinteressi; set { secondaratacedolaredichinteressi = value; OnPropertyChanged("SecondaRataCedolareDichInteressi"); } }
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? SecondaRataAccIrpefConiugeNonTrattenuto { get => secondarataaccirpefconiugenontrattenuto; set { secondarataaccirpefconiugenontrattenuto = value; OnPropertyChanged("SecondaRataAccIrpefConiugeNonTrattenuto"); } }
        /// <summary>
        /// Each of the four AccontoTassSeparata amounts raises its own notification. Setting all
        /// four produces four separate events rather than one batched change.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? AccontoTassSeparataDichNonRimborsato { get => accontotassseparatadichnonrimborsato; set { accontotassseparatadichnonrimborsato = value; OnPropertyChanged("AccontoTassSeparataDichNonRimborsato"); } }
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? AccontoTassSeparataDichNonTrattenuto { get => accontotassseparatadichnontrattenuto; set { accontotassseparatadichnontrattenuto = value; OnPropertyChanged("AccontoTassSeparataDichNonTrattenuto"); } }
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? AccontoTassSeparataConiugeNonRimborsato { get => accontotassseparataconiugenonrimborsato; set { accontotassseparataconiugenonrimborsato = value; OnPropertyChanged("AccontoTassSeparataConiugeNonRimborsato"); } }
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? AccontoTassSeparataConiugeNonTrattenuto { get => accontotassseparataconiugenontrattenuto; set { accontotassseparataconiugenontrattenuto = value; OnPropertyChanged("AccontoTassSeparataConiugeNonTrattenuto"); } }
        /// <summary>
        /// These amounts use the same nullable decimal pattern as the rest. A listener that
        /// recalculates on each event runs once per assignment, however many fields change
        /// together.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? ImpostaSostPremiDichNonRimborsato { get => impostasostpremidichnonrimborsato; set { impostasostpremidichnonrimborsato = value; OnPropertyChanged("ImpostaSostPremiDichNonRimborsato"); } }
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? ImpostaSostPremiDichNonTrattenuto { get => impostasostpremidichnontrattenuto; set { impostasostpremidichnontrattenuto = value; OnPropertyChanged("ImpostaSostPremiDichNonTrattenuto"); } }
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? ImpostaSostPremiConiugeNonRimborsato { get => impostasostpremiconiugenonrimborsato; set { impostasostpremiconiugenonrimborsato = value; OnPropertyChanged("ImpostaSostPremiConiugeNonRimborsato"); } }
        /// <summary>
        /// CedolareSeccaDichNonTrattenuto is stored separately from CedolareSeccaDichNonRimborsato.
        /// Declaration order here has no effect on how either is read or written.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? CedolareSeccaDichNonTrattenuto { get => cedolareseccadichnontrattenuto; set { cedolareseccadichnontrattenuto = value; OnPropertyChanged("CedolareSeccaDichNonTrattenuto"); } }
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? ImpostaSostPremiConiugeNonTrattenuto { get => impostasostpremiconiugenontrattenuto; set { impostasostpremiconiugenontrattenuto = value; OnPropertyChanged("ImpostaSostPremiConiugeNonTrattenuto"); } }
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? CedolareSeccaConiugeNonTrattenuto { get => cedolareseccaconiugenontrattenuto; set { cedolareseccaconiugenontrattenuto = value; OnPropertyChanged("CedolareSeccaConiugeNonTrattenuto"); } }
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? PrimaRataCedolareDichNonTrattenuto { get => primaratacedolaredichnontrattenuto; set { primaratacedolaredichnontrattenuto = value; OnPropertyChanged("PrimaRataCedolareDichNonTrattenuto"); } }
        /// <summary>
        /// The ImpostaSostAquila amounts follow the same get-and-notify pattern. Null and zero stay
        /// distinguishable, so a reader can tell that a value was never set from an explicit 0.00.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? ImpostaSostAquilaDichNonRimborsato { get => impostasostaquiladichnonrimborsato; set { impostasostaquiladichnonrimborsato = value; OnPropertyChanged("ImpostaSostAquilaDichNonRimborsato"); } }
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? PrimaRataCedolareDichNonRimborsato { get => primaratacedolaredichnonrimborsato; set { primaratacedolaredichnonrimborsato = value; OnPropertyChanged("PrimaRataCedolareDichNonRimborsato"); } }
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? SecondaRataCedolareDichNonTrattenuto { get => secondaratacedolaredichnontrattenuto; set { secondaratacedolaredichnontrattenuto = value; OnPropertyChanged("SecondaRataCedolareDichNonTrattenuto"); } }
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? ImpostaSostAquilaDichNonTrattenuto { get => impostasostaquiladichnontrattenuto; set { impostasostaquiladichnontrattenuto = value; OnPropertyChanged("ImpostaSostAquilaDichNonTrattenuto"); } }
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? CedolareSeccaDichNonRimborsato { get => cedolareseccadichnonrimborsato; set { cedolareseccadichnonrimborsato = value; OnPropertyChanged("CedolareSeccaDichNonRimborsato"); } }
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? SecondaRataCedolareDichNonRimborsato { get => secondaratacedolaredichnonrimborsato; set { secondaratacedolaredichnonrimborsato = value; OnPropertyChanged("SecondaRataCedolareDichNonRimborsato"); } }
        /// <summary>
        /// The ContribSolid amounts for the dichiarante and for the coniuge are separate fields. No
        /// code in this part checks that they are consistent with each other.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? ContribSolidDichNonTrattenuto { get => contribsoliddichnontrattenuto; set { contribsoliddichnontrattenuto = value; OnPropertyChanged("ContribSolidDichNonTrattenuto"); } }
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? ImpostaSostAquilaConiugeNonRimborsato { get => impostasostaquilaconiugenonrimborsato; set { impostasostaquilaconiugenonrimborsato = value; OnPropertyChanged("ImpostaSostAquilaConiugeNonRimborsato"); } }
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? ContribSolidDichNonRimborsato { get => contribsoliddichnonrimborsato; set { contribsoliddichnonrimborsato = value; OnPropertyChanged("ContribSolidDichNonRimborsato"); } }
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? ImpostaSostAquilaConiugeNonTrattenuto { get => impostasostaquilaconiugenontrattenuto; set { impostasostaquilaconiugenontrattenuto = value; OnPropertyChanged("ImpostaSostAquilaConiugeNonTrattenuto"); } }
        /// <summary>
        /// A bool? has three states, and null means the flag was never set. Code that tests it has
        /// to handle null, for example by comparing with == true instead of using the value
        /// directly.
        /// </summary>
        public bool? AssistenzaPrestataDalSostituto { get => assistenzaprestatadalsostituto; set { assistenzaprestatadalsostituto = value; OnPropertyChanged("AssistenzaPrestataDalSostituto"); } }
        /// <summary>
        /// LunghezzaMax(16) is not applied by the setter. A 20-character string is stored whole,
        /// and null or an empty string is stored exactly as given.
        /// </summary>
        [LunghezzaMax(16)]
        public string AssistenzaFiscaleCodiceFiscale { get => assistenzafiscalecodicefiscale; set { assistenzafiscalecodicefiscale = value; OnPropertyChanged("AssistenzaFiscaleCodiceFiscale"); } }
        /// <summary>
        /// An int? accepts any value from -2,147,483,648 to 2,147,483,647 or null, and the setter
        /// imposes no narrower range.
        /// </summary>
        public int? NumeroIscrizioneAlboCAAF { get => numeroiscrizionealbocaaf; set { numeroiscrizionealbocaaf = value; OnPropertyChanged("NumeroIscrizioneAlboCAAF"); } }
        /// <summary>
        /// DataRicezione730 is an int? rather than a date type, so the setter accepts any integer.
        /// No calendar validation happens in this accessor.
        /// </summary>
        public int? DataRicezione730 { get => dataricezione730; set { dataricezione730 = value; OnPropertyChanged("DataRicezione730"); } }
        /// <summary>
        /// This value is stored independently of DataRicezione730. Nothing here checks how the two
        /// relate, for example whether one comes before the other.
        /// </summary>
        public int? DataRicezione730Rettificativo { get => dataricezione730rettificativo; set { dataricezione730rettificativo = value; OnPropertyChanged("DataRicezione730Rettificativo"); } }
        /// <summary>
        /// Like the other amounts, this is a plain stored value. Setting it does not feed into or
        /// update any other property of the record.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? AddizionaleComunaleRapportiCessati { get => addizionalecomunalerapporticessati; set { addizionalecomunalerapporticessati = value; OnPropertyChanged("AddizionaleComunaleRapportiCessati"); } }
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? DetrazioniFamiglieNumerose { get => detrazionifamiglienumerose; set { detrazionifamiglienumerose = value; OnPropertyChanged("DetrazioniFamiglieNumerose"); } }
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? CreditoFamiglieNumeroseRecuperato { get => creditofamiglienumeroserecuperato; set { creditofamiglienumeroserecuperato = value; OnPropertyChanged("CreditoFamiglieNumeroseRecuperato"); } }
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? TitoloImpostaAddRegSospesa { get => titoloimpostaaddregsospesa; set { titoloimpostaaddregsospesa = value; OnPropertyChanged("TitoloImpostaAddRegSospesa"); } }
        /// <summary>
        /// The 16-character limit is declared only, and the setter neither trims nor uppercases. "
        /// abc " is stored with its spaces.
        /// </summary>
        [LunghezzaMax(16)]
        public string TFRCodiceFiscaleOperazioniStraordinarie { get => tfrcodicefiscaleoperazionistraordinarie; set { tfrcodicefiscaleoperazionistraordinarie = value; OnPropertyChanged("TFRCodiceFiscaleOperazioniStraordinarie"); } }
        /// <summary>
        /// A short? holds -32768 to 32767. Any value in that range, including zero and negatives,
        /// is stored without checks.
        /// </summary>
        public short? TFRMesiConvenzionale { get => tfrmesiconvenzionale; set { tfrmesiconvenzionale = value; OnPropertyChanged("TFRMesiConvenzionale"); } }
        /// <summary>
        /// LunghezzaMax(1) is declared but not enforced here, so readers should not assume this
        /// string is at most one character or non-null.
        /// </summary>
        [LunghezzaMax(1)]
        public string TFRTitoloIndennitaEquipollErogataAnniPre { get => tfrtitoloindennitaequipollerogataannipre; set { tfrtitoloindennitaequipollerogataannipre = value; OnPropertyChanged("TFRTitoloIndennitaEquipollErogataAnniPre"); } }
        /// <summary>
        /// Stored as an int? with no range check, so any integer or null is accepted as given.
        /// </summary>
        public int? TFRAltreIndennitaAnnoUltimaErogazione { get => tfraltreindennitaannoultimaerogazione; set { tfraltreindennitaannoultimaerogazione = value; OnPropertyChanged("TFRAltreIndennitaAnnoUltimaErogazione"); } }
        /// <summary>
        /// This code and CodiceFiscaleAventeDiritto below are separate strings. Nothing in the
        /// setters compares them or requires one when the other is set.
        /// </summary>
        [LunghezzaMax(16)]
        public string CodiceFiscaleDipendenteDeceduto { get => codicefiscaledipendentedeceduto; set { codicefiscaledipendentedeceduto = value; OnPropertyChanged("CodiceFiscaleDipendenteDeceduto"); } }
        [LunghezzaMax(16)]
        public string CodiceFiscaleAventeDiritto { get => codicefiscaleaventediritto; set { codicefiscaleaventediritto = value; OnPropertyChanged("CodiceFiscaleAventeDiritto"); } }
        /// <summary>
        /// This amount is not linked to the codice fiscale fields above. Setting it does not
        /// require either of them to hold a value.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? QuotaSpettanteIndennitaErogate { get => quotaspettanteindennitaerogate; set { quotaspettanteindennitaerogate = value; OnPropertyChanged("QuotaSpettanteIndennitaErogate"); } }
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? DatiPrevidCollaboratoriContributiVersati { get => datiprevidcollaboratoricontributiversati; set { datiprevidcollaboratoricontributiversati = value; OnPropertyChanged("DatiPrevidCollaboratoriContributiVersati"); } }
        /// <summary>
        /// The setter accepts any string whatever the five-character limit, and notifies with the
        /// exact property name, including its capital letters.
        /// </summary>
        [LunghezzaMax(5)]
        public string INPDAPCodiceIdentificativo { get => inpdapcodiceidentificativo; set { inpdapcodiceidentificativo = value; OnPropertyChanged("INPDAPCodiceIdentificativo"); } }
        /// <summary>
        /// PrimaRataAccIrpefDichNonRimborsato is stored alone. The matching SecondaRata amounts
        /// above are not derived from it.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? PrimaRataAccIrpefDichNonRimborsato { get => primarataaccirpefdichnonrimborsato; set { primarataaccirpefdichnonrimborsato = value; OnPropertyChanged("PrimaRataAccIrpefDichNonRimborsato"); } }
        /// <summary>
        /// The first and second acconto instalments, here and in CedolareSeccaSecondaRataAcconto,
        /// are separate fields. No split of a total into instalments is done here.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? CedolareSeccaPrimaRataAcconto { get => cedolareseccaprimarataacconto; set { cedolareseccaprimarataacconto = value; OnPropertyChanged("CedolareSeccaPrimaRataAcconto"); } }
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? CedolareSeccaSecondaRataAcconto { get => cedolareseccasecondarataacconto; set { cedolareseccasecondarataacconto = value; OnPropertyChanged("CedolareSeccaSecondaRataAcconto"); } }
        /// <summary>
        /// The suspended amount is a separate stored field. It is not computed from the two
        /// instalment fields above.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? CedolareSeccaAccontiSospesi { get => cedolareseccaaccontisospesi; set { cedolareseccaaccontisospesi = value; OnPropertyChanged("CedolareSeccaAccontiSospesi"); } }
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? AssistenzaFiscaleSospesaCedolareLocaz { get => assistenzafiscalesospesacedolarelocaz; set { assistenzafiscalesospesacedolarelocaz = value; OnPropertyChanged("AssistenzaFiscaleSospesaCedolareLocaz"); } }
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? CedolareSeccaConiugeImpTrattenuto { get => cedolareseccaconiugeimptrattenuto; set { cedolareseccaconiugeimptrattenuto = value; OnPropertyChanged("CedolareSeccaConiugeImpTrattenuto"); } }
        /// <summary>
        /// Each AssistenzaFiscaleSospesa amount is independent, and a change to the related
        /// ContribSolid amounts does not touch it.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? AssistenzaFiscaleSospesaContribSolid { get => assistenzafiscalesospesacontribsolid; set { assistenzafiscalesospesacontribsolid = value; OnPropertyChanged("AssistenzaFiscaleSospesaContribSolid"); } }
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? PrimaRataCedolareDichiaranteImpRimb { get => primaratacedolaredichiaranteimprimb; set { primaratacedolaredichiaranteimprimb = value; OnPropertyChanged("PrimaRataCedolareDichiaranteImpRimb"); } }
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? CedolareSeccaConiugeNonRimborsato { get => cedolareseccaconiugenonrimborsato; set { cedolareseccaconiugenonrimborsato = value; OnPropertyChanged("CedolareSeccaConiugeNonRimborsato"); } }
        /// <summary>
        /// The property name is used as it stands in both the declaration and the notification
        /// string, so bindings must use this exact spelling.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? ContibutiPrevCompEccedenti { get => contibutiprevcompeccedenti; set { contibutiprevcompeccedenti = value; OnPropertyChanged("ContibutiPrevCompEccedenti"); } }
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? PrimaRataCedolareDichiaranteInteressi { get => primaratacedolaredichiaranteinteressi; set { primaratacedolaredichiaranteinteressi = value; OnPropertyChanged("PrimaRataCedolareDichiaranteInteressi"); } }
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? PrimaRataCedolareConiugeNonRimborsato { get => primaratacedolareconiugenonrimborsato; set { primaratacedolareconiugenonrimborsato = value; OnPropertyChanged("PrimaRataCedolareConiugeNonRimborsato"); } }
        /// <summary>
        /// AnniResidui is an int? with no lower bound in the setter. Zero, negatives and null are
        /// all stored as given.
        /// </summary>
        public int? AnniResidui { get => anniresidui; set { anniresidui = value; OnPropertyChanged("AnniResidui"); } }
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? PrimaRataCedolareDichiaranteImpTratt { get => primaratacedolaredichiaranteimptratt; set { primaratacedolaredichiaranteimptratt = value; OnPropertyChanged("PrimaRataCedolareDichiaranteImpTratt"); } }
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? SecondaRataCedolareConiugeNonRimborsato { get => secondaratacedolareconiugenonrimborsato; set { secondaratacedolareconiugenonrimborsato = value; OnPropertyChanged("SecondaRataCedolareConiugeNonRimborsato"); } }
        /// <summary>
        /// This single-character code is stored as text with no list of allowed values checked
        /// here.
        /// </summary>
        [LunghezzaMax(1)]
        public string RedditiEsentiCodice { get => redditiesenticodice; set { redditiesenticodice = value; OnPropertyChanged("RedditiEsentiCodice"); } }
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? PrimaRataCedolareDichiaranteEffTratt { get => primaratacedolaredichiaranteefftratt; set { primaratacedolaredichiaranteefftratt = value; OnPropertyChanged("PrimaRataCedolareDichiaranteEffTratt"); } }
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? ContribSolidConiugeNonRimborsato { get => contribsolidconiugenonrimborsato; set { contribsolidconiugenonrimborsato = value; OnPropertyChanged("ContribSolidConiugeNonRimborsato"); } }
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? ContribSolidConiugeNonTrattenuto { get => contribsolidconiugenontrattenuto; set { contribsolidconiugenontrattenuto = value; OnPropertyChanged("ContribSolidConiugeNonTrattenuto"); } }
        /// <summary>
        /// Like RedditiEsentiCodice, this one-character code is not validated by the setter. Any
        /// string, empty or longer, is kept.
        /// </summary>
        [LunghezzaMax(1)]
        public string TitoloImpostaTitolo { get => titoloimpostatitolo; set { titoloimpostatitolo = value; OnPropertyChanged("TitoloImpostaTitolo"); } }
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? PrimaRataCedolareConiugeImpTratt { get => primaratacedolareconiugeimptratt; set { primaratacedolareconiugeimptratt = value; OnPropertyChanged("PrimaRataCedolareConiugeImpTratt"); } }
        /// <summary>
        /// A byte? holds 0 to 255. Assigning a computed int requires a cast, and in an unchecked
        /// context 300 becomes 44, so callers should range-check before casting.
        /// </summary>
        public byte? TFR2001IndEquipAmmontareErogRata { get => tfr2001indequipammontareerograta; set { tfr2001indequipammontareerograta = value; OnPropertyChanged("TFR2001IndEquipAmmontareErogRata"); } }
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? PrimaRataCedolareConiugeInteressi { get => primaratacedolareconiugeinteressi; set { primaratacedolareconiugeinteressi = value; OnPropertyChanged("PrimaRataCedolareConiugeInteressi"); } }
        /// <summary>
        /// This is stored separately from TFRTitoloIndennitaEquipollErogataAnniPre. The two
        /// one-character codes are not cross-checked.
        /// </summary>
        [LunghezzaMax(1)]
        public string TFRTitoloIndennitaEquipollenteErogata { get => tfrtitoloindennitaequipollenteerogata; set { tfrtitoloindennitaequipollenteerogata = value; OnPropertyChanged("TFRTitoloIndennitaEquipollenteErogata"); } }
        /// <summary>
        /// This is paired in name with TFR2001IndEquipAmmontareErogRata but written independently.
        /// Setting one never resets the other.
        /// </summary>
        public byte? TFR2001IndEquipAmmontareErogTipoRata { get => tfr2001indequipammontareerogtiporata; set { tfr2001indequipammontareerogtiporata = value; OnPropertyChanged("TFR2001IndEquipAmmontareErogTipoRata"); } }
        /// <summary>
        /// The notification string repeats the property name exactly as declared, so a listener
        /// filtering on the name must use this spelling.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? PrimaRataCedolareConiugeeImpRimb { get => primaratacedolareconiugeeimprimb; set { primaratacedolareconiugeeimprimb = value; OnPropertyChanged("PrimaRataCedolareConiugeeImpRimb"); } }
        /// <summary>
        /// The trattenuto, interessi and rimborsato amounts for the dichiarante are three separate
        /// fields. No balance between them is enforced.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? ContribSolidDichiaranteImportoTrattenuto { get => contribsoliddichiaranteimportotrattenuto; set { contribsoliddichiaranteimportotrattenuto = value; OnPropertyChanged("ContribSolidDichiaranteImportoTrattenuto"); } }
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? ContribSolidDichiaranteInteressi { get => contribsoliddichiaranteinteressi; set { contribsoliddichiaranteinteressi = value; OnPropertyChanged("ContribSolidDichiaranteInteressi"); } }
        /// <summary>
        /// The last field in this part follows the same pattern as the rest: store the value first,
        /// then notify, with no validation in between.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? ContribSolidDichiaranteImportoRimborsato { get => contribsoliddichiaranteimportorimborsato; set { contribsoliddichiaranteimportorimborsato = value; OnPropertyChanged("ContribSolidDichiaranteImportoRimborsato"); } }
    }
}
