/*
 * Stores one row of construction-fund contribution rates, keyed by Id, the fund's IdCasseEdili and
 * a Decorrenza date. Each contribution group (cassa edile, provincial and national quotas, APE,
 * APES, Formazione, CPT and four Altro slots) has an Azienda rate with an Imponibile code and a
 * Totale byte, and only the first three groups add a Dipendente rate. Read-only totals at the end
 * sum those rates per group, per side and overall, so a changed rate shows up the next time a
 * total is read.
 */
using Libreria;
using System;

namespace CostoLavoro.Model
{
    /// <summary>
    /// Construction-fund contribution rates for one fund and one start date. Each fund has a
    /// company rate, and some also have an employee rate, a one-character Imponibile code and a
    /// byte Totale. Every stored value raises a notification for bridator own name only. The *CtrTot
    /// properties are computed on read and raise no notification of their own.
    /// </summary>
    public class Casseedilicontributi : ZENRELORModel
    {
        /// <summary>
        /// Backing fields, one per notifying property; the nullable ones let a value stay unset,
        /// which the totals below count as zero.
        /// </summary>
        int id;
        int idcasseedili;
        /// <summary>
        /// DateTime is a value type, so an unset Decorrenza reads as DateTime.MinValue rather than
        /// null.
        /// </summary>
        DateTime decorrenza;
        /// <summary>
        /// Rates are decimal?, so an unset rate is null rather than 0.
        /// </summary>
        decimal? ctrcassaedileazienda;
        decimal? ctrcassaediledipendente;
        string ctrcassaedileimponibile;
        /// <summary>
        /// Totale fields are byte?, so they hold whole numbers from 0 to 255 or null.
        /// </summary>
        byte? ctrcassaediletotale;
        decimal? ctrquoteprovincialiazienda;
        decimal? ctrquoteprovincialidipendente;
        string ctrquoteprovincialiimponibile;
        byte? ctrquoteprovincialitotale;
        decimal? ctrquotenazionaliazienda;
        decimal? ctrquotenazionalidipendente;
        string ctrquotenazionaliimponibile;
        byte? ctrquotenazionalitotale;
        decimal? ctrapeazienda;
        string ctrapeimponibile;
        byte? ctrapetotale;
        decimal? ctrapesazienda;
        string ctrapesimponibile;
        byte? ctrapestotale;
        decimal? ctrformazioneazienda;
        string ctrformazioneimponibile;
        byte? ctrformazionetotale;
        decimal? ctrcptazienda;
        string ctrcptimponibile;
        byte? ctrcpttotale;
        decimal? ctraltro1azienda;
        string ctraltro1imponibile;
        byte? ctraltro1totale;
        decimal? ctraltro2azienda;
        string ctraltro2imponibile;
        byte? ctraltro2totale;
        decimal? ctraltro3azienda;
        string ctraltro3imponibile;
        byte? ctraltro3totale;
        decimal? ctraltro4azienda;
        string ctraltro4imponibile;
        byte? ctraltro4totale;
        /// <summary>
        /// The last seven fields back properties that none of the CtrTot getters read.
        /// </summary>
        decimal? quotaassoggettamentofiscale;
        decimal? ctrassociativi;
        decimal? ctrassociativifuoriprovincia;
        string ctrassociativiimponibile;
        decimal? ctrapprendistiindustria;
        decimal? ctrapprendistiartigiani;
        decimal? valoreorariomensasoggetto;
        /// <summary>
        /// Row key; like every setter here it stores and notifies even when the new value equals
        /// the old one.
        /// </summary>
        public int Id
        {
            get { return id; }
            set 
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        /// <summary>
        /// Links the row to a fund by id only; the raw int is kept, with no reference to a fund
        /// object.
        /// </summary>
        public int IdCasseEdili
        {
            get { return idcasseedili; }
            set 
            { 
                idcasseedili = value;
                OnPropertyChanged("IdCasseEdili");
            }
        }
        /// <summary>
        /// Start date of this rate set; nothing in this class compares or validates it.
        /// </summary>
        public DateTime Decorrenza
        {
            get { return decorrenza; }
            set 
            { 
                decorrenza = value;
                OnPropertyChanged("Decorrenza");
            }
        }
        /// <summary>
        /// CifreIntere(2) and CifreDecimali(2) are only metadata to this class; the setter accepts
        /// any decimal, and the value flows into CtrCassaEdileCtrTot, CtrAziendaCtrTot and, through
        /// the latter, CtrTotaleCtrTot.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? CtrCassaEdileAzienda
        {
            get { return ctrcassaedileazienda; }
            set 
            { 
                ctrcassaedileazienda = value;
                OnPropertyChanged("CtrCassaEdileAzienda");
            }
        }
        /// <summary>
        /// Employee side of the cassa edile rate; added into CtrCassaEdileCtrTot and
        /// CtrDipendenteCtrTot, and through the latter into CtrTotaleCtrTot.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? CtrCassaEdileDipendente
        {
            get { return ctrcassaediledipendente; }
            set
            {
                ctrcassaediledipendente = value;
                OnPropertyChanged("CtrCassaEdileDipendente");
            }
        }
        /// <summary>
        /// Tagged LunghezzaMax(1), but the setter itself stores a string of any length, null
        /// included; no total reads it.
        /// </summary>
        [LunghezzaMax(1)]
        public string CtrCassaEdileImponibile
        {
            get { return ctrcassaedileimponibile; }
            set
            {
                ctrcassaedileimponibile = value;
                OnPropertyChanged("CtrCassaEdileImponibile");
            }
        }
        /// <summary>
        /// Kept apart from the computed CtrCassaEdileCtrTot; no getter in this class reads it.
        /// </summary>
        public byte? CtrCassaEdileTotale 
        {
            get { return ctrcassaediletotale; }
            set
            {
                ctrcassaediletotale = value;
                OnPropertyChanged("CtrCassaEdileTotale");
            }
        }
        /// <summary>
        /// Company share of the provincial quota, summed into CtrQuoteProvincialiCtrTot and
        /// CtrAziendaCtrTot.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? CtrQuoteProvincialiAzienda
        {
            get { return ctrquoteprovincialiazienda; }
            set
            {
                ctrquoteprovincialiazienda = value;
                OnPropertyChanged("CtrQuoteProvincialiAzienda");
            }
        }
        /// <summary>
        /// Employee share of the provincial quota, summed into CtrQuoteProvincialiCtrTot and
        /// CtrDipendenteCtrTot.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? CtrQuoteProvincialiDipendente
        {
            get { return ctrquoteprovincialidipendente; }
            set
            {
                ctrquoteprovincialidipendente = value;
                OnPropertyChanged("CtrQuoteProvincialiDipendente");
            }
        }
        [LunghezzaMax(1)]
        public string CtrQuoteProvincialiImponibile
        {
            get { return ctrquoteprovincialiimponibile; }
            set
            {
                ctrquoteprovincialiimponibile = value;
                OnPropertyChanged("CtrQuoteProvincialiImponibile");
            }
        }
        public byte? CtrQuoteProvincialiTotale
        {
            get { return ctrquoteprovincialitotale; }
            set
            {
                ctrquoteprovincialitotale = value;
                OnPropertyChanged("CtrQuoteProvincialiTotale");
            }
        }
        /// <summary>
        /// Company share of the national quota, summed into CtrQuoteNazionaliCtrTot and
        /// CtrAziendaCtrTot.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? CtrQuoteNazionaliAzienda
        {
            get { return ctrquotenazionaliazienda; }
            set
            {
                ctrquotenazionaliazienda = value;
                OnPropertyChanged("CtrQuoteNazionaliAzienda");
            }
        }
        /// <summary>
        /// Employee share of the national quota, counted in CtrQuoteNazionaliCtrTot and
        /// CtrDipendenteCtrTot.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? CtrQuoteNazionaliDipendente
        {
            get { return ctrquotenazionalidipendente; }
            set
            {
                ctrquotenazionalidipendente = value;
                OnPropertyChanged("CtrQuoteNazionaliDipendente");
            }
        }
        /// <summary>
        /// As with the other Imponibile codes, the one-character limit is only the LunghezzaMax(1)
        /// tag; no computation here reads it.
        /// </summary>
        [LunghezzaMax(1)]
        public string CtrQuoteNazionaliImponibile
        {
            get { return ctrquotenazionaliimponibile; }
            set
            {
                ctrquotenazionaliimponibile = value;
                OnPropertyChanged("CtrQuoteNazionaliImponibile");
            }
        }
        /// <summary>
        /// Stored byte, unrelated to the computed CtrQuoteNazionaliCtrTot.
        /// </summary>
        public byte? CtrQuoteNazionaliTotale
        {
            get { return ctrquotenazionalitotale; }
            set
            {
                ctrquotenazionalitotale = value;
                OnPropertyChanged("CtrQuoteNazionaliTotale");
            }
        }
        /// <summary>
        /// From APE onward each group has only an Azienda rate, an Imponibile and a Totale, with no
        /// Dipendente rate, so these rates reach CtrAziendaCtrTot but no per-group total.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? CtrApeAzienda
        {
            get { return ctrapeazienda; }
            set
            {
                ctrapeazienda = value;
                OnPropertyChanged("CtrApeAzienda");
            }
        }
        [LunghezzaMax(1)]
        public string CtrApeImponibile
        {
            get { return ctrapeimponibile; }
            set
            {
                ctrapeimponibile = value;
                OnPropertyChanged("CtrApeImponibile");
            }
        }
        public byte? CtrApeTotale
        {
            get { return ctrapetotale; }
            set
            {
                ctrapetotale = value;
                OnPropertyChanged("CtrApeTotale");
            }
        }
        /// <summary>
        /// APES rate, added into CtrAziendaCtrTot like APE; there is no CtrApesCtrTot.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? CtrApesAzienda
        {
            get { return ctrapesazienda; }
            set
            {
                ctrapesazienda = value;
                OnPropertyChanged("CtrApesAzienda");
            }
        }
        [LunghezzaMax(1)]
        public string CtrApesImponibile
        {
            get { return ctrapesimponibile; }
            set
            {
                ctrapesimponibile = value;
                OnPropertyChanged("CtrApesImponibile");
            }
        }
        public byte? CtrApesTotale
        {
            get { return ctrapestotale; }
            set
            {
                ctrapestotale = value;
                OnPropertyChanged("CtrApesTotale");
            }
        }
        /// <summary>
        /// Formazione rate, company side only; summed into CtrAziendaCtrTot.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? CtrFormazioneAzienda
        {
            get { return ctrformazioneazienda; }
            set
            {
                ctrformazioneazienda = value;
                OnPropertyChanged("CtrFormazioneAzienda");
            }
        }
        [LunghezzaMax(1)]
        public string CtrFormazioneImponibile
        {
            get { return ctrformazioneimponibile; }
            set
            {
                ctrformazioneimponibile = value;
                OnPropertyChanged("CtrFormazioneImponibile");
            }
        }
        public byte? CtrFormazioneTotale
        {
            get { return ctrformazionetotale; }
            set
            {
                ctrformazionetotale = value;
                OnPropertyChanged("CtrFormazioneTotale");
            }
        }
        /// <summary>
        /// CPT rate, company side only; summed into CtrAziendaCtrTot.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? CtrCptAzienda
        {
            get { return ctrcptazienda; }
            set
            {
                ctrcptazienda = value;
                OnPropertyChanged("CtrCptAzienda");
            }
        }
        [LunghezzaMax(1)]
        public string CtrCptImponibile
        {
            get { return ctrcptimponibile; }
            set
            {
                ctrcptimponibile = value;
                OnPropertyChanged("CtrCptImponibile");
            }
        }
        public byte? CtrCptTotale
        {
            get { return ctrcpttotale; }
            set
            {
                ctrcpttotale = value;
                OnPropertyChanged("CtrCptTotale");
            }
        }
        /// <summary>
        /// Altro1 to Altro4 are four identical slots, each with Azienda, Imponibile and Totale; all
        /// four Azienda rates are summed into CtrAziendaCtrTot.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? CtrAltro1Azienda
        {
            get { return ctraltro1azienda; }
            set
            {
                ctraltro1azienda = value;
                OnPropertyChanged("CtrAltro1Azienda");
            }
        }
        [LunghezzaMax(1)]
        public string CtrAltro1Imponibile
        {
            get { return ctraltro1imponibile; }
            set
            {
                ctraltro1imponibile = value;
                OnPropertyChanged("CtrAltro1Imponibile");
            }
        }
        public byte? CtrAltro1Totale
        {
            get { return ctraltro1totale; }
            set
            {
                ctraltro1totale = value;
                OnPropertyChanged("CtrAltro1Totale");
            }
        }
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? CtrAltro2Azienda
        {
            get { return ctraltro2azienda; }
            set
            {
                ctraltro2azienda = value;
                OnPropertyChanged("CtrAltro2Azienda");
            }
        }
        [LunghezzaMax(1)]
        public string CtrAltro2Imponibile
        {
            get { return ctraltro2imponibile; }
            set
            {
                ctraltro2imponibile = value;
                OnPropertyChanged("CtrAltro2Imponibile");
            }
        }
        public byte? CtrAltro2Totale
        {
            get { return ctraltro2totale; }
            set
            {
                ctraltro2totale = value;
                OnPropertyChanged("CtrAltro2Totale");
            }
        }
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? CtrAltro3Azienda
        {
            get { return ctraltro3azienda; }
            set
            {
                ctraltro3azienda = value;
                OnPropertyChanged("CtrAltro3Azienda");
            }
        }
        [LunghezzaMax(1)]
        public string CtrAltro3Imponibile
        {
            get { return ctraltro3imponibile; }
            set
            {
                ctraltro3imponibile = value;
                OnPropertyChanged("CtrAltro3Imponibile");
            }
        }
        public byte? CtrAltro3Totale
        {
            get { return ctraltro3totale; }
            set
            {
                ctraltro3totale = value;
                OnPropertyChanged("CtrAltro3Totale");
            }
        }
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? CtrAltro4Azienda
        {
            get { return ctraltro4azienda; }
            set
            {
                ctraltro4azienda = value;
                OnPropertyChanged("CtrAltro4Azienda");
            }
        }
        [LunghezzaMax(1)]
        public string CtrAltro4Imponibile
        {
            get { return ctraltro4imponibile; }
            set
            {
                ctraltro4imponibile = value;
                OnPropertyChanged("CtrAltro4Imponibile");
            }
        }
        public byte? CtrAltro4Totale
        {
            get { return ctraltro4totale; }
            set
            {
                ctraltro4totale = value;
                OnPropertyChanged("CtrAltro4Totale");
            }
        }
        /// <summary>
        /// Like the properties after it, this value is stored and notified but left out of every
        /// CtrTot getter.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? QuotaAssoggettamentoFiscale
        {
            get
            {
                return quotaassoggettamentofiscale;
            }
            set
            {
                quotaassoggettamentofiscale = value;
                OnPropertyChanged("QuotaAssoggettamentoFiscale");
            }
        }
        /// <summary>
        /// CtrAssociativi and CtrAssociativiFuoriProvincia are two rates that share one Imponibile
        /// code and have no Totale byte.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? CtrAssociativi
        {
            get { return ctrassociativi; }
            set
            {
                ctrassociativi = value;
                OnPropertyChanged("CtrAssociativi");
            }
        }
        /// <summary>
        /// Second associative rate; like CtrAssociativi it is only stored, never summed.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? CtrAssociativiFuoriProvincia
        {
            get { return ctrassociativifuoriprovincia; }
            set
            {
                ctrassociativifuoriprovincia = value;
                OnPropertyChanged("CtrAssociativiFuoriProvincia");
            }
        }
        [LunghezzaMax(1)]
        public string CtrAssociativiImponibile
        {
            get { return ctrassociativiimponibile; }
            set
            {
                ctrassociativiimponibile = value;
                OnPropertyChanged("CtrAssociativiImponibile");
            }
        }
        /// <summary>
        /// CtrApprendistiIndustria and CtrApprendistiArtigiani are stored side by side; neither is
        /// added into any total.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? CtrApprendistiIndustria
        {
            get { return ctrapprendistiindustria; }
            set
            {
                ctrapprendistiindustria = value;
                OnPropertyChanged("CtrApprendistiIndustria");
            }
        }
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? CtrApprendistiArtigiani
        {
            get { return ctrapprendistiartigiani; }
            set
            {
                ctrapprendistiartigiani = value;
                OnPropertyChanged("CtrApprendistiArtigiani");
            }
        }
        /// <summary>
        /// Carries the same CifreIntere(2) and CifreDecimali(2) tags as the rates; no getter reads
        /// it.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? ValoreOrarioMensaSoggetto
        {
            get { return valoreorariomensasoggetto; }
            set 
            {
                valoreorariomensasoggetto = value;
                OnPropertyChanged("ValoreOrarioMensaSoggetto");
            }
        }

        /// <summary>
        /// Unlike the properties above, a plain auto-property: it has no backing field, and setting
        /// it calls no OnPropertyChanged.
        /// </summary>
        public int IdProvincia { get; set; }
        /// <summary>
        /// Starts from 0 and adds each rate only when HasValue, so a missing rate counts as zero;
        /// for example, Azienda 1.50 and Dipendente null give 1.50. The type is decimal? but the
        /// getter never returns null.
        /// </summary>
        public decimal? CtrCassaEdileCtrTot
        {
            get 
            { 
                // A non-nullable local makes the sum start at 0; with a nullable start, every
                // addition would stay null.
                decimal valore = 0.0M;
                if (CtrCassaEdileAzienda.HasValue)
                    valore += CtrCassaEdileAzienda.Value;
                if (CtrCassaEdileDipendente.HasValue)
                    valore += CtrCassaEdileDipendente.Value;
                return valore;
            }
        }
        /// <summary>
        /// Same rule for the provincial quota: Azienda 0.40 plus Dipendente 0.20 gives 0.60, and
        /// both null gives 0, not null.
        /// </summary>
        public decimal? CtrQuoteProvincialiCtrTot 
        { 
            get
            {
                decimal valore = 0.0M;
                if (CtrQuoteProvincialiAzienda.HasValue)
                    valore += CtrQuoteProvincialiAzienda.Value;
                if (CtrQuoteProvincialiDipendente.HasValue)
                    valore += CtrQuoteProvincialiDipendente.Value;
                return valore;
            }
        }
        /// <summary>
        /// National quota pair summed the same way; each read recomputes from the current fields.
        /// </summary>
        public decimal? CtrQuoteNazionaliCtrTot
        {
            get
            {
                decimal valore = 0.0M;
                if (CtrQuoteNazionaliAzienda.HasValue)
                    valore += CtrQuoteNazionaliAzienda.Value;
                if (CtrQuoteNazionaliDipendente.HasValue)
                    valore += CtrQuoteNazionaliDipendente.Value;
                return valore;
            }
        }
        /// <summary>
        /// Sums the eleven Azienda rates, skipping any that are null; for example, cassa edile
        /// 2.50, APE 1.00 and CPT 0.50 with all others null give 4.00. The associative, apprentice
        /// and fiscal fields are not included.
        /// </summary>
        public decimal? CtrAziendaCtrTot
        {
            get
            {
                decimal valore = 0.0M;
                // Each line adds one rate when present; a new Azienda group must also be added
                // here to be counted.
                if (CtrCassaEdileAzienda.HasValue) valore += CtrCassaEdileAzienda.Value;
                if (CtrQuoteProvincialiAzienda.HasValue) valore += CtrQuoteProvincialiAzienda.Value;
                if (CtrQuoteNazionaliAzienda.HasValue) valore += CtrQuoteNazionaliAzienda.Value;
                if (CtrApeAzienda.HasValue) valore += CtrApeAzienda.Value;
                if (CtrApesAzienda.HasValue) valore += CtrApesAzienda.Value;
                if (CtrFormazioneAzienda.HasValue) valore += CtrFormazioneAzienda.Value;
                if (CtrCptAzienda.HasValue) valore += CtrCptAzienda.Value;
                if (CtrAltro1Azienda.HasValue) valore += CtrAltro1Azienda.Value;
                if (CtrAltro2Azienda.HasValue) valore += CtrAltro2Azienda.Value;
                if (CtrAltro3Azienda.HasValue) valore += CtrAltro3Azienda.Value;
                if (CtrAltro4Azienda.HasValue) valore += CtrAltro4Azienda.Value;
                return valore;
            }
        }
        /// <summary>
        /// Sums only the three Dipendente rates that exist: cassa edile, national quota and
        /// provincial quota.
        /// </summary>
        public decimal? CtrDipendenteCtrTot
        {
            get
            {
                decimal valore = 0.0M;
                // A new Dipendente rate must be added here as well as in its group total to be
                // counted.
                if (CtrCassaEdileDipendente.HasValue) valore += CtrCassaEdileDipendente.Value;
                if (CtrQuoteNazionaliDipendente.HasValue) valore += CtrQuoteNazionaliDipendente.Value;
                if (CtrQuoteProvincialiDipendente.HasValue) valore += CtrQuoteProvincialiDipendente.Value;
                return valore;
            }
        }
        /// <summary>
        /// Adds the two side totals; neither getter returns null, so both HasValue checks always
        /// pass. Azienda 4.00 and Dipendente 0.80 give 4.80, and each read recomputes all fourteen
        /// rates.
        /// </summary>
        public decimal? CtrTotaleCtrTot
        {
            get
            {
                decimal valore = 0.0M;
                if (CtrAziendaCtrTot.HasValue) valore += CtrAziendaCtrTot.Value;
                if (CtrDipendenteCtrTot.HasValue) valore += CtrDipendenteCtrTot.Value;
                return valore;
            }
        }
    }
}
