/*
 * Maps the payslip-summary model type to its table with the EF Core fluent API. Configure first
 * links each row to its parent cedolini record through the IdCedolini foreign key, then sets the
 * precision and scale of its decimal columns. Because the class implements
 * IEntityTypeConfiguration, EF Core applies it while building the model, and the settings reach
 * the database only through a migration or schema creation. Every width set here has scale 2, and
 * every Aliquota column uses precision 4, while the amount columns range from 5 to 9. No state is
 * kept; each call only records metadata on the builder passed in.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// EF Core configuration for the payslip summary entity of the same name. Every decimal column
    /// is listed with bridator precision, so each one is generated as decimal(p,2) rather than the
    /// provider default. Adding a decimal property to the model without a line here leaves it at
    /// that default, and on SQL Server EF Core also warns about it.
    /// </summary>
    public class cedolinipiede : IEntityTypeConfiguration<Libreria.Model.cedolinipiede> 
    {

        /// <summary>
        /// The model type is written with its full namespace because, inside this namespace, the
        /// bare name cedolinipiede resolves to this configuration class. With the bare name, the
        /// builder and the property lambdas would point at this class instead of the model. The
        /// order of the calls below does not matter. If a property were configured twice, the later
        /// HasPrecision call would win, since both calls set the same property's metadata.
        /// </summary>
        public void Configure(EntityTypeBuilder<Libreria.Model.cedolinipiede> modelBuilder)
        {
            // Declares a one-to-many link. Each summary row points to a single cedolini record
            // through IdCedolini, and that record reaches all of its summaries through its
            // cedolinipiede collection. Naming both navigations in one call ties them to a single
            // relationship that uses this key.
            modelBuilder.HasOne(z => z.cedolini).WithMany(z => z.cedolinipiede).HasForeignKey(z => z.IdCedolini);
            // The Anf amounts use 7,2, which leaves five digits before the decimal point, so the
            // largest value is 99999.99. A value of 100000.00 has six integer digits, one more
            // than the column allows.
            modelBuilder.Property(x => x.AnfCorrente).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AnfArretrati).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AnfRecupero).HasPrecision(7, 2);
            // Most amounts here use 8,2: six integer digits and two decimals, up to 999999.99. A
            // value such as 12.345 has a third decimal place that the column cannot keep, because
            // the scale is 2.
            modelBuilder.Property(x => x.AnticipoMalattia).HasPrecision(8, 2);
            // Four columns use 9,2: this one, ImponibileFiscale, ImponibileFiscaleAnno and
            // CompetenzeLorde. The extra integer digit raises their ceiling to 9999999.99, ten
            // times the 8,2 limit.
            modelBuilder.Property(x => x.ImponibilprineVane).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RitenutprineVani).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ImponibileIvsAggiuntivo).HasPrecision(8, 2);
            modelBuilder.Property(x => x.RitenuteIvsAggiuntivo).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ImponibileFiscale).HasPrecision(9, 2);
            modelBuilder.Property(x => x.DetrazioniMese).HasPrecision(8, 2);
            modelBuilder.Property(x => x.RitenuteFiscali).HasPrecision(8, 2);
            modelBuilder.Property(x => x.RitenuteSindacali).HasPrecision(8, 2);
            modelBuilder.Property(x => x.Netto).HasPrecision(8, 2);
            modelBuilder.Property(x => x.AmmontarePremi).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ContributiPremi).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ImponibilePremi).HasPrecision(8, 2);
            modelBuilder.Property(x => x.RitenutePremi).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ContributiArretrati).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ImponibileArretrati).HasPrecision(8, 2);
            modelBuilder.Property(x => x.RitenuteArretrati).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ContributiPreavviso).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ImponibilePreavviso).HasPrecision(8, 2);
            modelBuilder.Property(x => x.RitenutePreavviso).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ImponibileIncentivoEsodo).HasPrecision(8, 2);
            modelBuilder.Property(x => x.RitenuteIncentivoEsodo).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ConguaglioIvsAggiuntivo).HasPrecision(8, 2);
            // Rates are stored as 4,2, which allows at most 99.99. A rate of 33.00 fits, but a
            // fraction such as 0.3300 would lose bridator last two digits, since scale is 2.
            modelBuilder.Property(x => x.AliquotaArretrati).HasPrecision(4, 2);
            // AliquotaPreavviso shares the 4,2 width of AliquotaArretrati. If only one of the two
            // were changed, the columns would hold different ranges.
            modelBuilder.Property(x => x.AliquotaPreavviso).HasPrecision(4, 2);
            modelBuilder.Property(x => x.AnticipiTfr).HasPrecision(8, 2);
            modelBuilder.Property(x => x.RitenuteAnticipiTfr).HasPrecision(8, 2);
            modelBuilder.Property(x => x.AccontiTfr).HasPrecision(8, 2);
            modelBuilder.Property(x => x.RitenuteAccontiTfr).HasPrecision(8, 2);
            modelBuilder.Property(x => x.SaldoTfr).HasPrecision(8, 2);
            modelBuilder.Property(x => x.RitenuteSaldoTfr).HasPrecision(8, 2);
            modelBuilder.Property(x => x.RecuperoTesoreria).HasPrecision(8, 2);
            modelBuilder.Property(x => x.RivalutazioneTesoreria).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ImponibileTfr).HasPrecision(8, 2);
            modelBuilder.Property(x => x.AccantonamentoTfrAzienda).HasPrecision(8, 2);
            modelBuilder.Property(x => x.AccantonamentoTfrFondo).HasPrecision(8, 2);
            modelBuilder.Property(x => x.AccantonamentoTfrTesoreria).HasPrecision(8, 2);
            modelBuilder.Property(x => x.RiduzioneContributoTfr).HasPrecision(8, 2);
            modelBuilder.Property(x => x.RiduzioneDL2032005).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ContributoIvsTfrAzienda).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ContributoIvsTfrFondo).HasPrecision(8, 2);
            modelBuilder.Property(x => x.QuotaRecuperataTesoreria).HasPrecision(8, 2);
            // AliquotaTfr is another 4,2 column. A value such as 100.00 needs three integer digits
            // and does not fit, while 99.99 does.
            modelBuilder.Property(x => x.AliquotaTfr).HasPrecision(4, 2);
            modelBuilder.Property(x => x.RitenuteAcconto).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ImpostaLorda).HasPrecision(8, 2);
            // The Detrazione columns from here to DetrazioneOneri use 6,2, which caps each one at
            // 9999.99. That is narrower than the 8,2 used by DetrazioniMese and DetrazioniAnno.
            modelBuilder.Property(x => x.DetrazionePersonale).HasPrecision(6, 2);
            modelBuilder.Property(x => x.DetrazioneConiuge).HasPrecision(6, 2);
            modelBuilder.Property(x => x.DetrazioneFigli).HasPrecision(6, 2);
            modelBuilder.Property(x => x.DetrazioneAltre).HasPrecision(6, 2);
            modelBuilder.Property(x => x.DetrazioneOneri).HasPrecision(6, 2);
            modelBuilder.Property(x => x.FondiContributiAzienda).HasPrecision(8, 2);
            modelBuilder.Property(x => x.FondiContributiDipendente).HasPrecision(8, 2);
            modelBuilder.Property(x => x.FondiContributiAssoggettati).HasPrecision(8, 2);
            // ImponibileFiscaleAnno keeps the 9,2 width of ImponibileFiscale. ImpostaLordaAnno and
            // the other yearly figures that follow stay at 8,2, so the yearly taxable value can
            // exceed 999999.99 but those figures cannot.
            modelBuilder.Property(x => x.ImponibileFiscaleAnno).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ImpostaLordaAnno).HasPrecision(8, 2);
            modelBuilder.Property(x => x.DetrazioniAnno).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ImpostaNettaAnno).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ImpostaPagataAnno).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ConguaglioFiscale).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ImpostaRegionale).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ImpostaRegionaleDovuta).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ImpostaComunale).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ImpostaComunaleAcconto).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ImpostaRegionaleAnnoPrecedente).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ImpostaComunaleAnnoPrecedente).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ContributoSolidarieta).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ContributoAssistenziale).HasPrecision(8, 2);
            modelBuilder.Property(x => x.DetrazioneNucleiNumerosi).HasPrecision(8, 2);
            modelBuilder.Property(x => x.DetrazioneNucleiNumerosiPersa).HasPrecision(8, 2);
            modelBuilder.Property(x => x.TrattenutaPensionati).HasPrecision(8, 2);
            // The AF group uses 7,2, so bridator maximum is 99999.99. Each amount has a Coniuge
            // counterpart, and each pair is given the same precision so the two values share one
            // range.
            modelBuilder.Property(x => x.AFIrpef).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AFIrpefConiuge).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AFCreditoIrpef).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AFCreditoIrpefConiuge).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AFIrpefRegionale).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AFIrpefRegionaleConiuge).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AFCreditoIrpefRegionale).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AFCreditoIrpefRegionaleConiuge).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AFIrpefComunale).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AFIrpefComunaleConiuge).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AFCreditoIrpefComunale).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AFCreditoIrpefComunaleConiuge).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AFIrpefAcconto1).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AFIrpefAcconto1Coniuge).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AFIrpefAcconto2).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AFIrpefAcconto2Coniuge).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AFTassazioneSeparata).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AFTassazioneSeparataConiuge).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AFAccontoIrpefComunale).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AFAccontoIrpefComunaleConiuge).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AFImpostaSostitutiva).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AFImpostaSostitutivaConiuge).HasPrecision(7, 2);
            // ImpostaComunaleDovuta comes after the AF block, yet it uses the same 8,2 width as
            // the other ImpostaComunale columns above.
            modelBuilder.Property(x => x.ImpostaComunaleDovuta).HasPrecision(8, 2);
            modelBuilder.Property(x => x.AccantonamentoTfrSolidarieta).HasPrecision(8, 2);
            modelBuilder.Property(x => x.RecuperoTfrSolidarieta).HasPrecision(8, 2);
            // The two INPS Aliquota columns use 4,2. The ContributoInps and RiduzioneInps amounts
            // that follow use 8,2, so these rates and amounts hold different ranges.
            modelBuilder.Property(x => x.AliquotaContributoInps).HasPrecision(4, 2);
            modelBuilder.Property(x => x.AliquotaRiduzioneInps).HasPrecision(4, 2);
            modelBuilder.Property(x => x.ContributoInps).HasPrecision(8, 2);
            modelBuilder.Property(x => x.RiduzioneInps).HasPrecision(8, 2);
            modelBuilder.Property(x => x.RiduzioneInpsTfrFondo).HasPrecision(8, 2);
            modelBuilder.Property(x => x.RiduzioneInpsTfrTesoreria).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ContributoInpsAggiuntivo1).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ContributoInpsAggiuntivo2).HasPrecision(8, 2);
            modelBuilder.Property(x => x.RiduzioneInpsDl203Fondo).HasPrecision(8, 2);
            modelBuilder.Property(x => x.RiduzioneInpsDl203Tesoreria).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ImpostaSostitutivaTesoreria).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ArretratiTesoreria).HasPrecision(8, 2);
            modelBuilder.Property(x => x.InteressiArretratiTesoreria).HasPrecision(8, 2);
            modelBuilder.Property(x => x.RiduzioneCtrArretratiTesoreria).HasPrecision(8, 2);
            // AFInteressi is the only AF column with no Coniuge counterpart, and it still keeps
            // the 7,2 AF width.
            modelBuilder.Property(x => x.AFInteressi).HasPrecision(7, 2);
            // CompetenzeLorde is the last of the 9,2 columns. A value of 1000000.00 fits here but
            // would not fit in an 8,2 column.
            modelBuilder.Property(x => x.CompetenzeLorde).HasPrecision(9, 2);
            modelBuilder.Property(x => x.EntiBilateraliImponibile).HasPrecision(8, 2);
            modelBuilder.Property(x => x.EntiBilateraliContributiAzienda).HasPrecision(8, 2);
            modelBuilder.Property(x => x.EntiBilateraliContributiDipendente).HasPrecision(8, 2);
            // The NR credits follow the same pairing as the AF block. Each has a Coniuge
            // counterpart with the same 7,2 width, so both members of a pair cap at 99999.99.
            modelBuilder.Property(x => x.AFCreditoIrpefNR).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AFCreditoIrpefConiugeNR).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AFCreditoIrpefRegionaleNR).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AFCreditoIrpefRegionaleConiugeNR).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AFCreditoIrpefComunaleNR).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AFCreditoIrpefComunaleConiugeNR).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AFCreditoCedolareSeccaNR).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AFCreditoCedolareSeccaConiugeNR).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AFCedolareSecca).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AFCedolareSeccaConiuge).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AFCedolareSeccaAcconto1).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AFCedolareSeccaAcconto1Coniuge).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AFCedolareSeccaAcconto2).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AFCedolareSeccaAcconto2Coniuge).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AFContributoSolidarieta).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AFContributoSolidarietaConiuge).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AFCreditoCedolareSecca).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AFCreditoCedolareSeccaConiuge).HasPrecision(7, 2);
            modelBuilder.Property(x => x.RiduzioneEdili).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ArrotondamentoAttuale).HasPrecision(8, 2);
            modelBuilder.Property(x => x.RitenuteConguaglio).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ContributoInpsMalattia).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ContributoInpsMaternita).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ImponibileMalattia).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ContributoSolidarietaPrevCompl).HasPrecision(8, 2);
            modelBuilder.Property(x => x.CreditoEstero).HasPrecision(8, 2);
            modelBuilder.Property(x => x.BonusDL662014).HasPrecision(8, 2);
            modelBuilder.Property(x => x.AccantonamentoTfrCassaEdile).HasPrecision(8, 2);
            // AliquotaRiduzioneL1902015, and AliquotaRinnovo below, join the other Aliquota
            // columns at 4,2. Every Aliquota column in this method has that width.
            modelBuilder.Property(x => x.AliquotaRiduzioneL1902015).HasPrecision(4, 2);
            modelBuilder.Property(x => x.QuotaQUIR).HasPrecision(8, 2);
            modelBuilder.Property(x => x.RiduzioneInpsTfrQUIR).HasPrecision(8, 2);
            modelBuilder.Property(x => x.RiduzioneInpsDl203QUIR).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ImponibileEccedenteMassimale).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ContributiEccedentiMassimale).HasPrecision(8, 2);
            modelBuilder.Property(x => x.AssegnoMantenimento).HasPrecision(8, 2);
            modelBuilder.Property(x => x.AliquotaRinnovo).HasPrecision(4, 2);
            modelBuilder.Property(x => x.ContributoRinnovo).HasPrecision(8, 2);
            modelBuilder.Property(x => x.RedditiEsenti).HasPrecision(8, 2);
            modelBuilder.Property(x => x.BonusCovid19).HasPrecision(8, 2);
            // The two AnfCig amounts take the 7,2 width of the Anf columns near the top, not the
            // 8,2 used by the columns around them.
            modelBuilder.Property(x => x.AnfCigPagamentoDiretto).HasPrecision(7, 2);
            modelBuilder.Property(x => x.BonusDL32020).HasPrecision(8, 2);
            modelBuilder.Property(x => x.AnfCigCaricoFis).HasPrecision(7, 2);
            modelBuilder.Property(x => x.RedditoSalvaguardia).HasPrecision(8, 2);
            modelBuilder.Property(x => x.TrattenutaAssegnoMantenimento).HasPrecision(8, 2);
            modelBuilder.Property(x => x.BonusDL32020Dovuto).HasPrecision(8, 2);
            modelBuilder.Property(x => x.BonusDL32020AnnoPrecedente).HasPrecision(8, 2);
            // DetrazioneUlteriore is listed far from the Detrazione group but uses its 6,2 width,
            // which caps it at 9999.99.
            modelBuilder.Property(x => x.DetrazioneUlteriore).HasPrecision(6, 2);
            modelBuilder.Property(x => x.DecontribuzioneSUD).HasPrecision(8, 2);
            modelBuilder.Property(x => x.RitenuteConguaglioBonusDL662014).HasPrecision(8, 2);
            modelBuilder.Property(x => x.RitenuteConguaglioBonusDL32020).HasPrecision(8, 2);
            modelBuilder.Property(x => x.RitenuteSindacaliPagamentoDiretto).HasPrecision(8, 2);
            modelBuilder.Property(x => x.EsoneroContributiL2342021).HasPrecision(8, 2);
            modelBuilder.Property(x => x.EsoneroRientroMaternita).HasPrecision(8, 2);
            modelBuilder.Property(x => x.AmmontareMance).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ImponibileMance).HasPrecision(8, 2);
            modelBuilder.Property(x => x.RitenuteMance).HasPrecision(8, 2);
            modelBuilder.Property(x => x.CompensoSportivo).HasPrecision(8, 2);
            modelBuilder.Property(x => x.EsoneroContributiL2132023).HasPrecision(8, 2);
            modelBuilder.Property(x => x.EsoneroContributiParitaGenere).HasPrecision(8, 2);
            modelBuilder.Property(x => x.EsoneroArretratoParitaGenere).HasPrecision(8, 2);
            // BonusNatale is the narrowest amount column, at 5,2, so bridator maximum is 999.99. Any
            // larger value falls outside the column's range, and the database will reject it or
            // fail the save rather than keep a wrong figure.
            modelBuilder.Property(x => x.BonusNatale).HasPrecision(5, 2);
            // BonusFiscale goes back to 8,2 right after the 5,2 BonusNatale. Widths are chosen
            // column by column, so a new decimal property needs its own explicit line with a
            // chosen precision rather than a copy of its neighbour's.
            modelBuilder.Property(x => x.BonusFiscale).HasPrecision(8, 2);
        }
    }
}
