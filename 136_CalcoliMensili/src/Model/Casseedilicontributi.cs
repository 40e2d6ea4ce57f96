/*
 * Holds one dated row of contribution rates for a building fund, linked by IdCasseEdili and valid
 * from Decorrenza, and adds read-only totals computed from those rates. Each stored value sits in
 * a private field behind a property whose setter writes the field and then raises
 * OnPropertyChanged with that property's own name. The total properties have no fields: they read
 * the nullable company and employee rates on every call, treat null as zero and return a sum. No
 * setter names a total in its notification, so code bound to a total is not told when a rate under
 * it changes.
 */
using System;
using Libreria;

#pragma warning disable 1591

namespace CalcoliMensili.Model
{
    /// <summary>
    /// Extends ZENRELORModel, which supplies the OnPropertyChanged method that every setter below
    /// calls after storing its value.
    /// </summary>
    public class Casseedilicontributi : ZENRELORModel
    {
        /// <summary>
        /// Plain int, so it reads 0 until it is set.
        /// </summary>
        private int id;
        /// <summary>
        /// Refers to a building fund record by number; nothing in this class checks that such a
        /// record exists.
        /// </summary>
        private int idcasseedili;
        /// <summary>
        /// Not nullable, so a row whose date was never set reads DateTime.MinValue rather than
        /// null.
        /// </summary>
        private DateTime decorrenza;
        /// <summary>
        /// Fields come in groups per contribution item: a company share, for some items an employee
        /// share, a one-character imponibile code and a byte totale. Only the company and employee
        /// decimals feed the computed totals; the code strings and byte values are stored and never
        /// read by this class.
        /// </summary>
        private decimal? ctrcassaedileazienda;
        private decimal? ctrcassaediledipendente;
        private string ctrcassaedileimponibile;
        /// <summary>
        /// Holds 0 to 255 or null; no total below reads it, so changing it leaves every computed
        /// sum unchanged.
        /// </summary>
        private byte? ctrcassaediletotale;
        private decimal? ctrquoteprovincialiazienda;
        private decimal? ctrquoteprovincialidipendente;
        private string ctrquoteprovincialiimponibile;
        private byte? ctrquoteprovincialitotale;
        private decimal? ctrquotenazionaliazienda;
        private decimal? ctrquotenazionalidipendente;
        private string ctrquotenazionaliimponibile;
        private byte? ctrquotenazionalitotale;
        /// <summary>
        /// From APE onward each item has only a company share, with no employee field, which is why
        /// CtrDipendenteCtrTot adds just three items.
        /// </summary>
        private decimal? ctrapeazienda;
        private string ctrapeimponibile;
        private byte? ctrapetotale;
        private decimal? ctrapesazienda;
        private string ctrapesimponibile;
        private byte? ctrapestotale;
        private decimal? ctrformazioneazienda;
        private string ctrformazioneimponibile;
        private byte? ctrformazionetotale;
        private decimal? ctrcptazienda;
        private string ctrcptimponibile;
        private byte? ctrcpttotale;
        /// <summary>
        /// Four spare groups for other contributions follow the same pattern, and their company
        /// shares are included in CtrAziendaCtrTot.
        /// </summary>
        private decimal? ctraltro1azienda;
        private string ctraltro1imponibile;
        private byte? ctraltro1totale;
        private decimal? ctraltro2azienda;
        private string ctraltro2imponibile;
        private byte? ctraltro2totale;
        private decimal? ctraltro3azienda;
        private string ctraltro3imponibile;
        private byte? ctraltro3totale;
        private decimal? ctraltro4azienda;
        private string ctraltro4imponibile;
        private byte? ctraltro4totale;
        /// <summary>
        /// The fields from here to the end belong to no group and stand outside every computed
        /// total, so values set here never show up in the sums.
        /// </summary>
        private decimal? quotaassoggettamentofiscale;
        private decimal? ctrassociativi;
        private decimal? ctrassociativifuoriprovincia;
        private string ctrassociativiimponibile;
        private decimal? ctrapprendistiindustria;
        private decimal? ctrapprendistiartigiani;
        private decimal? valoreorariomensasoggetto;

        /// <summary>
        /// Each setter stores first and notifies second, so a listener reading the property during
        /// the notification already sees the new value; there is no equality check, so setting the
        /// same value again still raises a notification.
        /// </summary>
        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        public int IdCasseEdili { get { return idcasseedili; } set { idcasseedili = value; OnPropertyChanged("IdCasseEdili"); } }
        public DateTime Decorrenza { get { return decorrenza; } set { decorrenza = value; OnPropertyChanged("Decorrenza"); } }
        /// <summary>
        /// CifreIntere and CifreDecimali are attributes only; the setter accepts any decimal, so
        /// any limit on digits depends on whatever code reads these attributes.
        /// </summary>
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? CtrCassaEdileAzienda { get { return ctrcassaedileazienda; } set { ctrcassaedileazienda = value; OnPropertyChanged("CtrCassaEdileAzienda"); } }
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? CtrCassaEdileDipendente { get { return ctrcassaediledipendente; } set { ctrcassaediledipendente = value; OnPropertyChanged("CtrCassaEdileDipendente"); } }
        /// <summary>
        /// Holds at most one character. The code gives it no meaning of bridator own.
        /// </summary>
        [LunghezzaMax(1)]
        public string CtrCassaEdileImponibile { get { return ctrcassaedileimponibile; } set { ctrcassaedileimponibile = value; OnPropertyChanged("CtrCassaEdileImponibile"); } }
        public byte? CtrCassaEdileTotale { get { return ctrcassaediletotale; } set { ctrcassaediletotale = value; OnPropertyChanged("CtrCassaEdileTotale"); } }
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? CtrQuoteProvincialiAzienda { get { return ctrquoteprovincialiazienda; } set { ctrquoteprovincialiazienda = value; OnPropertyChanged("CtrQuoteProvincialiAzienda"); } }
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? CtrQuoteProvincialiDipendente { get { return ctrquoteprovincialidipendente; } set { ctrquoteprovincialidipendente = value; OnPropertyChanged("CtrQuoteProvincialiDipendente"); } }
        [LunghezzaMax(1)]
        public string CtrQuoteProvincialiImponibile { get { return ctrquoteprovincialiimponibile; } set { ctrquoteprovincialiimponibile = value; OnPropertyChanged("CtrQuoteProvincialiImponibile"); } }
        public byte? CtrQuoteProvincialiTotale { get { return ctrquoteprovincialitotale; } set { ctrquoteprovincialitotale = value; OnPropertyChanged("CtrQuoteProvincialiTotale"); } }
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? CtrQuoteNazionaliAzienda { get { return ctrquotenazionaliazienda; } set { ctrquotenazionaliazienda = value; OnPropertyChanged("CtrQuoteNazionaliAzienda"); } }
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? CtrQuoteNazionaliDipendente { get { return ctrquotenazionalidipendente; } set { ctrquotenazionalidipendente = value; OnPropertyChanged("CtrQuoteNazionaliDipendente"); } }
        [LunghezzaMax(1)]
        public string CtrQuoteNazionaliImponibile { get { return ctrquotenazionaliimponibile; } set { ctrquotenazionaliimponibile = value; OnPropertyChanged("CtrQuoteNazionaliImponibile"); } }
        public byte? CtrQuoteNazionaliTotale { get { return ctrquotenazionalitotale; } set { ctrquotenazionalitotale = value; OnPropertyChanged("CtrQuoteNazionaliTotale"); } }
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? CtrApeAzienda { get { return ctrapeazienda; } set { ctrapeazienda = value; OnPropertyChanged("CtrApeAzienda"); } }
        [LunghezzaMax(1)]
        public string CtrApeImponibile { get { return ctrapeimponibile; } set { ctrapeimponibile = value; OnPropertyChanged("CtrApeImponibile"); } }
        public byte? CtrApeTotale { get { return ctrapetotale; } set { ctrapetotale = value; OnPropertyChanged("CtrApeTotale"); } }
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? CtrApesAzienda { get { return ctrapesazienda; } set { ctrapesazienda = value; OnPropertyChanged("CtrApesAzienda"); } }
        [LunghezzaMax(1)]
        public string CtrApesImponibile { get { return ctrapesimponibile; } set { ctrapesimponibile = value; OnPropertyChanged("CtrApesImponibile"); } }
        public byte? CtrApesTotale { get { return ctrapestotale; } set { ctrapestotale = value; OnPropertyChanged("CtrApesTotale"); } }
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? CtrFormazioneAzienda { get { return ctrformazioneazienda; } set { ctrformazioneazienda = value; OnPropertyChanged("CtrFormazioneAzienda"); } }
        [LunghezzaMax(1)]
        public string CtrFormazioneImponibile { get { return ctrformazioneimponibile; } set { ctrformazioneimponibile = value; OnPropertyChanged("CtrFormazioneImponibile"); } }
        public byte? CtrFormazioneTotale { get { return ctrformazionetotale; } set { ctrformazionetotale = value; OnPropertyChanged("CtrFormazioneTotale"); } }
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? CtrCptAzienda { get { return ctrcptazienda; } set { ctrcptazienda = value; OnPropertyChanged("CtrCptAzienda"); } }
        [LunghezzaMax(1)]
        public string CtrCptImponibile { get { return ctrcptimponibile; } set { ctrcptimponibile = value; OnPropertyChanged("CtrCptImponibile"); } }
        public byte? CtrCptTotale { get { return ctrcpttotale; } set { ctrcpttotale = value; OnPropertyChanged("CtrCptTotale"); } }
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? CtrAltro1Azienda { get { return ctraltro1azienda; } set { ctraltro1azienda = value; OnPropertyChanged("CtrAltro1Azienda"); } }
        [LunghezzaMax(1)]
        public string CtrAltro1Imponibile { get { return ctraltro1imponibile; } set { ctraltro1imponibile = value; OnPropertyChanged("CtrAltro1Imponibile"); } }
        public byte? CtrAltro1Totale { get { return ctraltro1totale; } set { ctraltro1totale = value; OnPropertyChanged("CtrAltro1Totale"); } }
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? CtrAltro2Azienda { get { return ctraltro2azienda; } set { ctraltro2azienda = value; OnPropertyChanged("CtrAltro2Azienda"); } }
        [LunghezzaMax(1)]
        public string CtrAltro2Imponibile { get { return ctraltro2imponibile; } set { ctraltro2imponibile = value; OnPropertyChanged("CtrAltro2Imponibile"); } }
        public byte? CtrAltro2Totale { get { return ctraltro2totale; } set { ctraltro2totale = value; OnPropertyChanged("CtrAltro2Totale"); } }
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? CtrAltro3Azienda { get { return ctraltro3azienda; } set { ctraltro3azienda = value; OnPropertyChanged("CtrAltro3Azienda"); } }
        [LunghezzaMax(1)]
        public string CtrAltro3Imponibile { get { return ctraltro3imponibile; } set { ctraltro3imponibile = value; OnPropertyChanged("CtrAltro3Imponibile"); } }
        public byte? CtrAltro3Totale { get { return ctraltro3totale; } set { ctraltro3totale = value; OnPropertyChanged("CtrAltro3Totale"); } }
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? CtrAltro4Azienda { get { return ctraltro4azienda; } set { ctraltro4azienda = value; OnPropertyChanged("CtrAltro4Azienda"); } }
        [LunghezzaMax(1)]
        public string CtrAltro4Imponibile { get { return ctraltro4imponibile; } set { ctraltro4imponibile = value; OnPropertyChanged("CtrAltro4Imponibile"); } }
        public byte? CtrAltro4Totale { get { return ctraltro4totale; } set { ctraltro4totale = value; OnPropertyChanged("CtrAltro4Totale"); } }
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? QuotaAssoggettamentoFiscale { get { return quotaassoggettamentofiscale; } set { quotaassoggettamentofiscale = value; OnPropertyChanged("QuotaAssoggettamentoFiscale"); } }
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? CtrAssociativi { get { return ctrassociativi; } set { ctrassociativi = value; OnPropertyChanged("CtrAssociativi"); } }
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? CtrAssociativiFuoriProvincia { get { return ctrassociativifuoriprovincia; } set { ctrassociativifuoriprovincia = value; OnPropertyChanged("CtrAssociativiFuoriProvincia"); } }
        /// <summary>
        /// Imponibile code for the associative contributions; unlike the item groups above it has
        /// no matching byte totale, and it is not read by any total.
        /// </summary>
        [LunghezzaMax(1)]
        public string CtrAssociativiImponibile { get { return ctrassociativiimponibile; } set { ctrassociativiimponibile = value; OnPropertyChanged("CtrAssociativiImponibile"); } }
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? CtrApprendistiIndustria { get { return ctrapprendistiindustria; } set { ctrapprendistiindustria = value; OnPropertyChanged("CtrApprendistiIndustria"); } }
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? CtrApprendistiArtigiani { get { return ctrapprendistiartigiani; } set { ctrapprendistiartigiani = value; OnPropertyChanged("CtrApprendistiArtigiani"); } }
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? ValoreOrarioMensaSoggetto { get { return valoreorariomensasoggetto; } set { valoreorariomensasoggetto = value; OnPropertyChanged("ValoreOrarioMensaSoggetto"); } }

        /// <summary>
        /// Combined company and employee rate for the cassa edile item. Null parts count as zero,
        /// so the result is never null despite the nullable type: company 1.25 with employee null
        /// gives 1.25, and both null gives 0.
        /// </summary>
        public decimal? CtrCassaEdileCtrTot
        {
            get
            {
                decimal p = 0;
                if (CtrCassaEdileAzienda != null) p += CtrCassaEdileAzienda.Value;
                if (CtrCassaEdileDipendente != null) p += CtrCassaEdileDipendente.Value;
                return p;
            }
        }

        /// <summary>
        /// Same rule for the provincial quotas: company 0.40 and employee 0.60 give 1.00, and a
        /// null side adds nothing.
        /// </summary>
        public decimal? CtrQuoteProvincialiCtrTot
        {
            get
            {
                decimal p = 0;
                if (CtrQuoteProvincialiAzienda != null) p += CtrQuoteProvincialiAzienda.Value;
                if (CtrQuoteProvincialiDipendente != null) p += CtrQuoteProvincialiDipendente.Value;
                return p;
            }
        }

        /// <summary>
        /// Same rule for the national quotas; a row with neither share set reports 0, not null.
        /// </summary>
        public decimal? CtrQuoteNazionaliCtrTot
        {
            get
            {
                decimal p = 0;
                if (CtrQuoteNazionaliAzienda != null) p += CtrQuoteNazionaliAzienda.Value;
                if (CtrQuoteNazionaliDipendente != null) p += CtrQuoteNazionaliDipendente.Value;
                return p;
            }
        }

        /// <summary>
        /// Sum of all eleven company shares, each null one skipped. Example: cassa edile 2.50,
        /// formazione 1.00 and the other nine null give 3.50. A new company field is not counted
        /// here unless a line is added for it.
        /// </summary>
        public decimal? CtrAziendaCtrTot
        {
            get
            {
                decimal p = 0;
                if (CtrCassaEdileAzienda != null) p += CtrCassaEdileAzienda.Value;
                if (CtrQuoteProvincialiAzienda != null) p += CtrQuoteProvincialiAzienda.Value;
                if (CtrQuoteNazionaliAzienda != null) p += CtrQuoteNazionaliAzienda.Value;
                if (CtrApeAzienda != null) p += CtrApeAzienda.Value;
                if (CtrApesAzienda != null) p += CtrApesAzienda.Value;
                if (CtrFormazioneAzienda != null) p += CtrFormazioneAzienda.Value;
                if (CtrCptAzienda != null) p += CtrCptAzienda.Value;
                if (CtrAltro1Azienda != null) p += CtrAltro1Azienda.Value;
                if (CtrAltro2Azienda != null) p += CtrAltro2Azienda.Value;
                if (CtrAltro3Azienda != null) p += CtrAltro3Azienda.Value;
                if (CtrAltro4Azienda != null) p += CtrAltro4Azienda.Value;
                return p;
            }
        }

        /// <summary>
        /// Sum of the three employee shares, the only items that have one; provincial and national
        /// appear in a different order from the other totals, which does not change the result.
        /// </summary>
        public decimal? CtrDipendenteCtrTot
        {
            get
            {
                decimal p = 0;
                if (CtrCassaEdileDipendente != null) p += CtrCassaEdileDipendente.Value;
                if (CtrQuoteNazionaliDipendente != null) p += CtrQuoteNazionaliDipendente.Value;
                if (CtrQuoteProvincialiDipendente != null) p += CtrQuoteProvincialiDipendente.Value;
                return p;
            }
        }

        /// <summary>
        /// Both parts are recomputed on each read, and each null check passes because those getters
        /// never return null, so the result is company plus employee: 3.50 and 1.20 give 4.70.
        /// </summary>
        public decimal? CtrTotaleCtrTot
        {
            get 
            {
                decimal p = 0;
                if (CtrAziendaCtrTot != null) p += CtrAziendaCtrTot.Value;
                if (CtrDipendenteCtrTot != null) p += CtrDipendenteCtrTot.Value;
                return p;
            }
        }
    }
}
