/*
 * Holds one set of contribution rates for a Casseedili, dated by Decorrenza, and keeps six derived
 * CtrTot sums in step with them. Each Azienda or Dipendente rate setter stores the new value,
 * calls OnPropertyChanged, and then runs CalcolaTotali. CalcolaTotali rebuilds the sums from zero
 * by reading the rate properties back through their getters. The three paired funds (CassaEdile,
 * QuoteProvinciali, QuoteNazionali) each feed their own CtrTot plus CtrAziendaCtrTot or
 * CtrDipendenteCtrTot, while the single-sided Azienda rates feed only CtrAziendaCtrTot. The
 * Imponibile strings, the byte? Totale properties and fields such as CtrAssociativi or
 * ContributoMinimoApe are stored and notified but never enter the sums.
 */
using System;
using Libreria;

namespace CasseEdili.Model
{
    /// <summary>
    /// The rate properties are nullable, so an unset rate stays distinct from zero; CalcolaTotali
    /// skips null rates instead of adding them.
    /// </summary>
    public class Casseedilicontributi : ZENRELORModel
    {
        private int id;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        /// <summary>
        /// Keeps a reference to the Casseedili object itself, unlike Casseediliconticorrenti and
        /// Casseediliminimi, which store only an IdCassaEdile integer.
        /// </summary>
        private Casseedili cassaedile;

        public Casseedili CassaEdile
        {
            get { return cassaedile; }
            set { cassaedile = value; OnPropertyChanged("IdCasseEdili"); }
        }

        private DateTime decorrenza;

        /// <summary>
        /// A non-nullable DateTime, so an instance whose Decorrenza was never assigned reads
        /// DateTime.MinValue rather than null.
        /// </summary>
        public DateTime Decorrenza
        {
            get { return decorrenza; }
            set { decorrenza = value; OnPropertyChanged("Decorrenza"); }
        }

        private decimal? ctrcassaedileazienda;

        /// <summary>
        /// Setting this rate changes the six CtrTot properties as a side effect. For example, with
        /// CtrCassaEdileAzienda 2 and every other rate null, CalcolaTotali leaves
        /// CtrCassaEdileCtrTot, CtrAziendaCtrTot and CtrTotaleCtrTot at 2 and the other three
        /// totals at 0.
        /// </summary>
        [CifreIntere(2), CifreDecimali(3)]
        public decimal? CtrCassaEdileAzienda
        {
            get { return ctrcassaedileazienda; }
            // Every Azienda or Dipendente setter raises bridator own notification first and then
            // recomputes all totals, so one edit also notifies all six total properties.
            set { ctrcassaedileazienda = value; OnPropertyChanged("CtrCassaEdileAzienda"); CalcolaTotali(); }
        }

        private decimal? ctrcassaediledipendente;

        /// <summary>
        /// Only the three paired funds have a Dipendente rate, so CtrDipendenteCtrTot is the sum of
        /// at most this value and the two QuoteProvinciali and QuoteNazionali Dipendente rates.
        /// </summary>
        [CifreIntere(2), CifreDecimali(3)]
        public decimal? CtrCassaEdileDipendente
        {
            get { return ctrcassaediledipendente; }
            set { ctrcassaediledipendente = value; OnPropertyChanged("CtrCassaEdileDipendente"); CalcolaTotali(); }
        }

        private string ctrcassaedileimponibile;

        /// <summary>
        /// The Imponibile strings are stored and notified only. CalcolaTotali never reads them, so
        /// changing one leaves every CtrTot value as it was.
        /// </summary>
        [LunghezzaMax(1)]
        public string CtrCassaEdileImponibile
        {
            get { return ctrcassaedileimponibile; }
            set { ctrcassaedileimponibile = value; OnPropertyChanged("CtrCassaEdileImponibile"); }
        }

        /// <summary>
        /// The byte? Totale properties are separate from the computed decimal CtrTot sums. Nothing
        /// in this class assigns them, so they hold only what callers set, and setting one does not
        /// call CalcolaTotali.
        /// </summary>
        private byte? ctrcassaediletotale;

        public byte? CtrCassaEdileTotale
        {
            get { return ctrcassaediletotale; }
            set { ctrcassaediletotale = value; OnPropertyChanged("CtrCassaEdileTotale"); }
        }

        private decimal? ctrquoteprovincialiazienda;

        /// <summary>
        /// QuoteProvinciali follows the same route as the CassaEdile pair. Its Azienda and
        /// Dipendente rates both add into CtrQuoteProvincialiCtrTot and then split into the two
        /// column totals.
        /// </summary>
        [CifreIntere(2), CifreDecimali(3)]
        public decimal? CtrQuoteProvincialiAzienda
        {
            get { return ctrquoteprovincialiazienda; }
            set { ctrquoteprovincialiazienda = value; OnPropertyChanged("CtrQuoteProvincialiAzienda"); CalcolaTotali(); }
        }

        private decimal? ctrquoteprovincialidipendente;

        [CifreIntere(2), CifreDecimali(3)]
        public decimal? CtrQuoteProvincialiDipendente
        {
            get { return ctrquoteprovincialidipendente; }
            set { ctrquoteprovincialidipendente = value; OnPropertyChanged("CtrQuoteProvincialiDipendente"); CalcolaTotali(); }
        }

        private string ctrquoteprovincialiimponibile;

        [LunghezzaMax(1)]
        public string CtrQuoteProvincialiImponibile
        {
            get { return ctrquoteprovincialiimponibile; }
            set { ctrquoteprovincialiimponibile = value; OnPropertyChanged("CtrQuoteProvincialiImponibile"); }
        }

        private byte? ctrquoteprovincialitotale;

        public byte? CtrQuoteProvincialiTotale
        {
            get { return ctrquoteprovincialitotale; }
            set { ctrquoteprovincialitotale = value; OnPropertyChanged("CtrQuoteProvincialiTotale"); }
        }

        private decimal? ctrquotenazionaliazienda;

        /// <summary>
        /// QuoteNazionali is the third and last paired fund; its two rates add into
        /// CtrQuoteNazionaliCtrTot as well as CtrAziendaCtrTot and CtrDipendenteCtrTot.
        /// </summary>
        [CifreIntere(2), CifreDecimali(3)]
        public decimal? CtrQuoteNazionaliAzienda
        {
            get { return ctrquotenazionaliazienda; }
            set { ctrquotenazionaliazienda = value; OnPropertyChanged("CtrQuoteNazionaliAzienda"); CalcolaTotali(); }
        }

        private decimal? ctrquotenazionalidipendente;

        [CifreIntere(2), CifreDecimali(3)]
        public decimal? CtrQuoteNazionaliDipendente
        {
            get { return ctrquotenazionalidipendente; }
            set { ctrquotenazionalidipendente = value; OnPropertyChanged("CtrQuoteNazionaliDipendente"); CalcolaTotali(); }
        }

        private string ctrquotenazionaliimponibile;

        [LunghezzaMax(1)]
        public string CtrQuoteNazionaliImponibile
        {
            get { return ctrquotenazionaliimponibile; }
            set { ctrquotenazionaliimponibile = value; OnPropertyChanged("CtrQuoteNazionaliImponibile"); }
        }

        private byte? ctrquotenazionalitotale;

        public byte? CtrQuoteNazionaliTotale
        {
            get { return ctrquotenazionalitotale; }
            set { ctrquotenazionalitotale = value; OnPropertyChanged("CtrQuoteNazionaliTotale"); }
        }

        private decimal? ctrapeazienda;

        /// <summary>
        /// CtrApeAzienda has no Dipendente counterpart and no CtrTot of its own, so its value
        /// reaches only CtrAziendaCtrTot and, through it, CtrTotaleCtrTot.
        /// </summary>
        [CifreIntere(2), CifreDecimali(3)]
        public decimal? CtrApeAzienda
        {
            get { return ctrapeazienda; }
            set { ctrapeazienda = value; OnPropertyChanged("CtrApeAzienda"); CalcolaTotali(); }
        }

        private string ctrapeimponibile;

        [LunghezzaMax(1)]
        public string CtrApeImponibile
        {
            get { return ctrapeimponibile; }
            set { ctrapeimponibile = value; OnPropertyChanged("CtrApeImponibile"); }
        }

        private byte? ctrapetotale;

        public byte? CtrApeTotale
        {
            get { return ctrapetotale; }
            set { ctrapetotale = value; OnPropertyChanged("CtrApeTotale"); }
        }

        private decimal? ctrapesazienda;

        /// <summary>
        /// Handled exactly like CtrApeAzienda: the value is added to CtrAziendaCtrTot only, and a
        /// null value adds nothing.
        /// </summary>
        [CifreIntere(2), CifreDecimali(3)]
        public decimal? CtrApesAzienda
        {
            get { return ctrapesazienda; }
            set { ctrapesazienda = value; OnPropertyChanged("CtrApesAzienda"); CalcolaTotali(); }
        }

        private string ctrapesimponibile;

        [LunghezzaMax(1)]
        public string CtrApesImponibile
        {
            get { return ctrapesimponibile; }
            set { ctrapesimponibile = value; OnPropertyChanged("CtrApesImponibile"); }
        }

        private byte? ctrapestotale;

        public byte? CtrApesTotale
        {
            get { return ctrapestotale; }
            set { ctrapestotale = value; OnPropertyChanged("CtrApesTotale"); }
        }

        private decimal? ctrformazioneazienda;

        [CifreIntere(2), CifreDecimali(3)]
        public decimal? CtrFormazioneAzienda
        {
            get { return ctrformazioneazienda; }
            set { ctrformazioneazienda = value; OnPropertyChanged("CtrFormazioneAzienda"); CalcolaTotali(); }
        }

        private string ctrformazioneimponibile;

        [LunghezzaMax(1)]
        public string CtrFormazioneImponibile
        {
            get { return ctrformazioneimponibile; }
            set { ctrformazioneimponibile = value; OnPropertyChanged("CtrFormazioneImponibile"); }
        }

        private byte? ctrformazionetotale;

        public byte? CtrFormazioneTotale
        {
            get { return ctrformazionetotale; }
            set { ctrformazionetotale = value; OnPropertyChanged("CtrFormazioneTotale"); }
        }

        private decimal? ctrcptazienda;

        /// <summary>
        /// Like the other single-sided rates, CtrCptAzienda triggers a full recompute on every set,
        /// even when the assigned value equals the old one.
        /// </summary>
        [CifreIntere(2), CifreDecimali(3)]
        public decimal? CtrCptAzienda
        {
            get { return ctrcptazienda; }
            set { ctrcptazienda = value; OnPropertyChanged("CtrCptAzienda"); CalcolaTotali(); }
        }

        private string ctrcptimponibile;
        [LunghezzaMax(1)]
        public string CtrCptImponibile
        {
            get { return ctrcptimponibile; }
            set { ctrcptimponibile = value; OnPropertyChanged("CtrCptImponibile"); }
        }

        private byte? ctrcpttotale;

        public byte? CtrCptTotale
        {
            get { return ctrcpttotale; }
            set { ctrcpttotale = value; OnPropertyChanged("CtrCptTotale"); }
        }

        private decimal? ctraltro1azienda;

        /// <summary>
        /// The four CtrAltro rates are handled identically, and each non-null value is added to
        /// CtrAziendaCtrTot only.
        /// </summary>
        [CifreIntere(2), CifreDecimali(3)]
        public decimal? CtrAltro1Azienda
        {
            get { return ctraltro1azienda; }
            set { ctraltro1azienda = value; OnPropertyChanged("CtrAltro1Azienda"); CalcolaTotali(); }
        }

        private string ctraltro1imponibile;

        [LunghezzaMax(1)]
        public string CtrAltro1Imponibile
        {
            get { return ctraltro1imponibile; }
            set { ctraltro1imponibile = value; OnPropertyChanged("CtrAltro1Imponibile"); }
        }

        private byte? ctraltro1totale;

        public byte? CtrAltro1Totale
        {
            get { return ctraltro1totale; }
            set { ctraltro1totale = value; OnPropertyChanged("CtrAltro1Totale"); }
        }

        private decimal? ctraltro2azienda;

        [CifreIntere(2), CifreDecimali(3)]
        public decimal? CtrAltro2Azienda
        {
            get { return ctraltro2azienda; }
            set { ctraltro2azienda = value; OnPropertyChanged("CtrAltro2Azienda"); CalcolaTotali(); }
        }

        private string ctraltro2imponibile;

        [LunghezzaMax(1)]
        public string CtrAltro2Imponibile
        {
            get { return ctraltro2imponibile; }
            set { ctraltro2imponibile = value; OnPropertyChanged("CtrAltro2Imponibile"); }
        }

        private byte? ctraltro2totale;

        public byte? CtrAltro2Totale
        {
            get { return ctraltro2totale; }
            set { ctraltro2totale = value; OnPropertyChanged("CtrAltro2Totale"); }
        }

        private decimal? ctraltro3azienda;

        [CifreIntere(2), CifreDecimali(3)]
        public decimal? CtrAltro3Azienda
        {
            get { return ctraltro3azienda; }
            set { ctraltro3azienda = value; OnPropertyChanged("CtrAltro3Azienda"); CalcolaTotali(); }
        }

        private string ctraltro3imponibile;

        [LunghezzaMax(1)]
        public string CtrAltro3Imponibile
        {
            get { return ctraltro3imponibile; }
            set { ctraltro3imponibile = value; OnPropertyChanged("CtrAltro3Imponibile"); }
        }

        private byte? ctraltro3totale;

        public byte? CtrAltro3Totale
        {
            get { return ctraltro3totale; }
            set { ctraltro3totale = value; OnPropertyChanged("CtrAltro3Totale"); }
        }

        private decimal? ctraltro4azienda;

        /// <summary>
        /// This is the last rate read by CalcolaTotali. A new rate property needs both a
        /// CalcolaTotali call in its setter and its own null-guarded add there; otherwise it is
        /// stored but left out of the totals.
        /// </summary>
        [CifreIntere(2), CifreDecimali(3)]
        public decimal? CtrAltro4Azienda
        {
            get { return ctraltro4azienda; }
            set { ctraltro4azienda = value; OnPropertyChanged("CtrAltro4Azienda"); CalcolaTotali(); }
        }

        private string ctraltro4imponibile;

        [LunghezzaMax(1)]
        public string CtrAltro4Imponibile
        {
            get { return ctraltro4imponibile; }
            set { ctraltro4imponibile = value; OnPropertyChanged("CtrAltro4Imponibile"); }
        }

        private byte? ctraltro4totale;

        public byte? CtrAltro4Totale
        {
            get { return ctraltro4totale; }
            set { ctraltro4totale = value; OnPropertyChanged("CtrAltro4Totale"); }
        }

        private decimal? quotaassoggettamentofiscale;

        /// <summary>
        /// Uses CifreDecimali(2) rather than 3. Like every field from here down, its setter does
        /// not call CalcolaTotali.
        /// </summary>
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? QuotaAssoggettamentoFiscale
        {
            get { return quotaassoggettamentofiscale; }
            set { quotaassoggettamentofiscale = value; OnPropertyChanged("QuotaAssoggettamentoFiscale"); }
        }

        private decimal? ctrassociativi;

        /// <summary>
        /// CtrAssociativi and CtrAssociativiFuoriProvincia carry the same digit attributes as the
        /// rates but stay outside the sums, so editing them leaves the CtrTot values untouched.
        /// </summary>
        [CifreIntere(2), CifreDecimali(3)]
        public decimal? CtrAssociativi
        {
            get { return ctrassociativi; }
            set { ctrassociativi = value; OnPropertyChanged("CtrAssociativi"); }
        }

        private decimal? ctrassociativifuoriprovincia;

        [CifreIntere(2), CifreDecimali(3)]
        public decimal? CtrAssociativiFuoriProvincia
        {
            get { return ctrassociativifuoriprovincia; }
            set { ctrassociativifuoriprovincia = value; OnPropertyChanged("CtrAssociativiFuoriProvincia"); }
        }

        private string ctrassociativiimponibile;

        [LunghezzaMax(1)]
        public string CtrAssociativiImponibile
        {
            get { return ctrassociativiimponibile; }
            set { ctrassociativiimponibile = value; OnPropertyChanged("CtrAssociativiImponibile"); }
        }

        private decimal? ctrapprendistiindustria;

        /// <summary>
        /// Neither CtrApprendisti value triggers CalcolaTotali or is read by it.
        /// </summary>
        [CifreIntere(2), CifreDecimali(3)]
        public decimal? CtrApprendistiIndustria
        {
            get { return ctrapprendistiindustria; }
            set { ctrapprendistiindustria = value; OnPropertyChanged("CtrApprendistiIndustria"); }
        }

        private decimal? ctrapprendistiartigiani;

        [CifreIntere(2), CifreDecimali(3)]
        public decimal? CtrApprendistiArtigiani
        {
            get { return ctrapprendistiartigiani; }
            set { ctrapprendistiartigiani = value; OnPropertyChanged("CtrApprendistiArtigiani"); }
        }

        /// <summary>
        /// Not part of the contribution totals; changing it only raises bridator own notification.
        /// </summary>
        private decimal? valoreorariomensasoggetto;

        [CifreIntere(2), CifreDecimali(2)]
        public decimal? ValoreOrarioMensaSoggetto
        {
            get { return valoreorariomensasoggetto; }
            set { valoreorariomensasoggetto = value; OnPropertyChanged("ValoreOrarioMensaSoggetto"); }
        }

        private decimal? contributominimoape;

        /// <summary>
        /// Has CifreIntere(3), one more than the other decimals here. Nothing in this class
        /// compares it with or adds it to CtrApeAzienda.
        /// </summary>
        [CifreIntere(3), CifreDecimali(2)]
        public decimal? ContributoMinimoApe
        {
            get { return contributominimoape; }
            set { contributominimoape = value; OnPropertyChanged("ContributoMinimoApe"); }
        }

        private decimal? ctrcassaedilectrtot;

        /// <summary>
        /// The six CtrTot properties stay null until a rate setter first runs CalcolaTotali. Their
        /// setters are public, but any value written from outside lasts only until the next rate
        /// change, when it is zeroed and rebuilt.
        /// </summary>
        public decimal? CtrCassaEdileCtrTot
        {
            get { return ctrcassaedilectrtot; }
            set { ctrcassaedilectrtot = value; OnPropertyChanged("CtrCassaEdileCtrTot"); }
        }

        private decimal? ctrquoteprovincialictrtot;

        public decimal? CtrQuoteProvincialiCtrTot
        {
            get { return ctrquoteprovincialictrtot; }
            set { ctrquoteprovincialictrtot = value; OnPropertyChanged("CtrQuoteProvincialiCtrTot"); }
        }

        private decimal? ctrquotenazionalictrtot;

        public decimal? CtrQuoteNazionaliCtrTot
        {
            get { return ctrquotenazionalictrtot; }
            set { ctrquotenazionalictrtot = value; OnPropertyChanged("CtrQuoteNazionaliCtrTot"); }
        }

        private decimal? ctraziendactrtot;

        public decimal? CtrAziendaCtrTot
        {
            get { return ctraziendactrtot; }
            set { ctraziendactrtot = value; OnPropertyChanged("CtrAziendaCtrTot"); }
        }

        private decimal? ctrdipendentectrtot;

        /// <summary>
        /// Holds the sum of the non-null Dipendente rates of the three paired funds, or 0 once
        /// CalcolaTotali has run with all of them null.
        /// </summary>
        public decimal? CtrDipendenteCtrTot
        {
            get { return ctrdipendentectrtot; }
            set { ctrdipendentectrtot = value; OnPropertyChanged("CtrDipendenteCtrTot"); }
        }

        private decimal? ctrtotalectrtot;

        /// <summary>
        /// After each recompute this equals CtrAziendaCtrTot plus CtrDipendenteCtrTot. It is not
        /// the sum of the three per-fund totals, because those totals leave out the single-sided
        /// rates.
        /// </summary>
        public decimal? CtrTotaleCtrTot
        {
            get { return ctrtotalectrtot; }
            set { ctrtotalectrtot = value; OnPropertyChanged("CtrTotaleCtrTot"); }
        }

        /// <summary>
        /// Reads the rates through their getters and writes the sums through their public setters,
        /// so every step goes through OnPropertyChanged. It runs only from the rate setters, after
        /// the new value is already in its field. That order is what lets the recompute see the new
        /// rate instead of the old one.
        /// </summary>
        private void CalcolaTotali()
        {
            // Zeroing first makes all six totals non-null after any recompute, even when every
            // rate is null, and stops values from accumulating across calls. Each assignment
            // raises bridator own change notification, so bound views see the intermediate zero before
            // the sum.
            CtrCassaEdileCtrTot = 0;
            CtrQuoteProvincialiCtrTot = 0;
            CtrQuoteNazionaliCtrTot = 0;
            CtrAziendaCtrTot = 0;
            CtrDipendenteCtrTot = 0;
            CtrTotaleCtrTot = 0;

            // Each null check is needed because adding a null decimal? to a total gives null under
            // lifted arithmetic. Without the check, one unset rate would turn that total null for
            // the rest of the call.
            if (CtrCassaEdileAzienda is not null)
            {
                // Each paired fund adds to two totals: bridator own fund total and the employer or
                // employee column. For example, CtrCassaEdileAzienda 2.5 and
                // CtrCassaEdileDipendente 0.9 give CtrCassaEdileCtrTot 3.4, adding 2.5 to
                // CtrAziendaCtrTot and 0.9 to CtrDipendenteCtrTot.
                CtrCassaEdileCtrTot += CtrCassaEdileAzienda;
                CtrAziendaCtrTot += CtrCassaEdileAzienda;
            }
            if (CtrCassaEdileDipendente is not null)
            {
                CtrCassaEdileCtrTot += CtrCassaEdileDipendente;
                CtrDipendenteCtrTot += CtrCassaEdileDipendente;
            }
            if (CtrQuoteProvincialiAzienda is not null)
            {
                CtrQuoteProvincialiCtrTot += CtrQuoteProvincialiAzienda;
                CtrAziendaCtrTot += CtrQuoteProvincialiAzienda;
            }
            if (CtrQuoteProvincialiDipendente is not null)
            {
                CtrQuoteProvincialiCtrTot += CtrQuoteProvincialiDipendente;
                CtrDipendenteCtrTot += CtrQuoteProvincialiDipendente;
            }
            if (CtrQuoteNazionaliAzienda is not null)
            {
                CtrQuoteNazionaliCtrTot += CtrQuoteNazionaliAzienda;
                CtrAziendaCtrTot += CtrQuoteNazionaliAzienda;
            }
            if (CtrQuoteNazionaliDipendente is not null)
            {
                CtrQuoteNazionaliCtrTot += CtrQuoteNazionaliDipendente;
                CtrDipendenteCtrTot += CtrQuoteNazionaliDipendente;
            }
            // From here on the rates have no Dipendente side and no per-fund total, so only
            // CtrAziendaCtrTot grows. For example, with only CtrApeAzienda 1.2 and CtrCptAzienda
            // 0.8 set, CtrAziendaCtrTot ends at 2.0 and each per-fund total stays 0.
            if (CtrApeAzienda is not null)
            {
                CtrAziendaCtrTot += CtrApeAzienda;
            }
            if (CtrApesAzienda is not null)
            {
                CtrAziendaCtrTot += CtrApesAzienda;
            }
            if (CtrFormazioneAzienda is not null)
            {
                CtrAziendaCtrTot += CtrFormazioneAzienda;
            }
            if (CtrCptAzienda is not null)
            {
                CtrAziendaCtrTot += CtrCptAzienda;
            }
            if (CtrAltro1Azienda is not null)
            {
                CtrAziendaCtrTot += CtrAltro1Azienda;
            }
            if (CtrAltro2Azienda is not null)
            {
                CtrAziendaCtrTot += CtrAltro2Azienda;
            }
            if (CtrAltro3Azienda is not null)
            {
                CtrAziendaCtrTot += CtrAltro3Azienda;
            }
            if (CtrAltro4Azienda is not null)
            {
                CtrAziendaCtrTot += CtrAltro4Azienda;
            }

            // Both operands were zeroed above and received only non-null additions, so this sum is
            // never null. For example, CtrAziendaCtrTot 4.2 and CtrDipendenteCtrTot 0.9 give 5.1.
            CtrTotaleCtrTot = CtrDipendenteCtrTot +
                CtrAziendaCtrTot;
        }
    }
}
