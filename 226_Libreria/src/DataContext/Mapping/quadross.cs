/*
 * Sets up the EF Core model for quadross rows. Each row links to one aziende row and one
 * soggettiestinti row, and every amount configured here is fixed at precision 9, scale 2. The
 * amounts come as an unprefixed block and then groups marked AF, LA, OS and LSU. These calls only
 * set foreign keys and column sizes, so their order does not change the model. An amount added to
 * the model class without a line here falls back to the provider's default decimal mapping.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{

    public class quadross : IEntityTypeConfiguration<Libreria.Model.quadross>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.quadross> modelBuilder)
        {
            // IdAzienda holds the key to aziende. Whether a row must have one follows from the
            // nullability of IdAzienda in the model class, and EF Core's delete behaviour defaults
            // differently for required and optional links.
            modelBuilder.HasOne(z => z.aziende).WithMany(z => z.quadross).HasForeignKey(z => z.IdAzienda);
            modelBuilder.HasOne(z => z.soggettiestinti).WithMany(z => z.quadross).HasForeignKey(z => z.IdEstinto);
            // Precision 9 with scale 2 leaves seven digits before the point and two after, so the
            // largest value is 9,999,999.99. A value such as 12,000,000.00 does not fit, and a
            // third decimal is not kept.
            modelBuilder.Property(x => x.RitenuteIrpef).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RitenuteIrpefSospese).HasPrecision(9, 2);
            modelBuilder.Property(x => x.CreditiRecuperati).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AddizionaleRegionaleAnnoPrec).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AddizionaleRegionaleRapportiCessati).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AddizionaleRegionaleSospesa).HasPrecision(9, 2);
            modelBuilder.Property(x => x.IrpefPost2802).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AddizionaleComunaleAnnoPrec).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AddizionaleComunaleAcconto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AddizionaleComunaleRapportiCessati).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AddizionaleComunaleSaldoSospesa).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AddizionaleComunaleAccontoSospesa).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ContributoSolidarieta).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ContributoSolidarietaSospesa).HasPrecision(9, 2);
            // RitenuteOperate/RitenuteSospese begins the pairs that follow: plain,
            // TassazioneSeparata and TFR. Both sides of each pair share one size, so they can be
            // compared or summed without rescaling.
            modelBuilder.Property(x => x.RitenuteOperate).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RitenuteSospese).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RitenuteIrpefImposta).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AddizionaleRegionaleImposta).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RitenuteIrpefImpostaSospese).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AddizionaleRegionaleImpostaSospese).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RitenuteOperateTassazioneSeparata).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RitenuteSospeseTassazioneSeparata).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RitenuteOperateTFR).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RitenuteSospeseTFR).HasPrecision(9, 2);
            // The AF-prefixed amounts come in pairs, a base amount followed by bridator Interessi
            // counterpart; both columns of a pair are kept at the same precision so they can be
            // added without rescaling.
            modelBuilder.Property(x => x.AFSaldoIRPEFAnnoPrecedente).HasPrecision(9, 2);
            // Each Interessi column matches the base column just above it, so a new AF amount
            // needs both lines.
            modelBuilder.Property(x => x.AFSaldoIRPEFAnnoPrecedenteInteressi).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AFPrimoAccontoIRPEF).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AFPrimoAccontoIRPEFInteressi).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AFAddizionaleRegionaleAnnoPrecedente).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AFAddizionaleRegionaleAnnoPrecInteressi).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AFSaldoAddComunaleAnnoPrec).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AFSaldoAddComunaleAnnoPrecInteressi).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AFAddizionaleComunale).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AFAddizionaleComunaleInteressi).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AFSecondoAccontoIRPEF).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AFSecondoAccontoIRPEFInteressi).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AFAccontoTassSeparata).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AFAccontoTassSeparataInteressi).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AFImpostaPremi).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AFImpostaPremiInteressi).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AFCedolareSeccaAnnoPrec).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AFCedolareSeccaAnnoPrecInteressi).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AFCedolareSeccaPrimaRata).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AFCedolareSeccaPrimaRataInteressi).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AFContributoSolidarieta).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AFContributoSolidarietaInteressi).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AFSecondaRataCedolareSecca).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AFSecondaRataCedolareSeccaInteressi).HasPrecision(9, 2);
            // The LA group is split. These six cover Ritenute and AddizionaleRegionale, and its
            // AddizionaleComunale columns are configured further down, after the OS group.
            modelBuilder.Property(x => x.LARitenuteAcconto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.LARitenuteImposta).HasPrecision(9, 2);
            modelBuilder.Property(x => x.LARitenuteSospese).HasPrecision(9, 2);
            modelBuilder.Property(x => x.LAAddizionaleRegionaleAcconto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.LAAddizionaleRegionaleImposta).HasPrecision(9, 2);
            modelBuilder.Property(x => x.LAAddizionaleRegionaleSospesa).HasPrecision(9, 2);
            // Unlike the AF group, the OS amounts have no Interessi companions, and each appears
            // once.
            modelBuilder.Property(x => x.OSAddizRegionaleAnnoPrecNonTratt).HasPrecision(9, 2);
            modelBuilder.Property(x => x.OSAddizComSaldoAnnoPrecNonTratt).HasPrecision(9, 2);
            modelBuilder.Property(x => x.OSAddizionaleComunaleAcconto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.OSSaldoIRPEFAnnoPrec).HasPrecision(9, 2);
            modelBuilder.Property(x => x.OSPrimoAccontoIRPEF).HasPrecision(9, 2);
            modelBuilder.Property(x => x.OSAddizionaleRegionaleAnnoPrec).HasPrecision(9, 2);
            modelBuilder.Property(x => x.OSSaldoAddizComunaleAnnoPrec).HasPrecision(9, 2);
            modelBuilder.Property(x => x.OSAccontoAddizComunale).HasPrecision(9, 2);
            modelBuilder.Property(x => x.OSSecondoAccontoIRPEF).HasPrecision(9, 2);
            modelBuilder.Property(x => x.OSAccontoTassazioneSeparata).HasPrecision(9, 2);
            modelBuilder.Property(x => x.OSImpostaSostitutivaPremi).HasPrecision(9, 2);
            modelBuilder.Property(x => x.OSCedolareSeccaAnnoPrec).HasPrecision(9, 2);
            modelBuilder.Property(x => x.OSPrimaRataCedolareSecca).HasPrecision(9, 2);
            modelBuilder.Property(x => x.OSSecondaRataCedolareSecca).HasPrecision(9, 2);
            modelBuilder.Property(x => x.OSContributoSolidarieta).HasPrecision(9, 2);
            // These three complete the LA group started above. EF Core does not care where in the
            // method they appear, only that each property is configured.
            modelBuilder.Property(x => x.LAAddizionaleComunaleAcconto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.LAAddizionaleComunaleImposta).HasPrecision(9, 2);
            modelBuilder.Property(x => x.LAAddizionaleComunaleSospesa).HasPrecision(9, 2);
            // The LSU group pairs LSURitenuteIrpef with LSUIrpefSospesa and
            // LSUAddizionaleRegionale with LSUAddizionaleRegionaleSospesa, all at the same size.
            modelBuilder.Property(x => x.LSURitenuteIrpef).HasPrecision(9, 2);
            modelBuilder.Property(x => x.LSUIrpefSospesa).HasPrecision(9, 2);
            modelBuilder.Property(x => x.LSUAddizionaleRegionale).HasPrecision(9, 2);
            modelBuilder.Property(x => x.LSUAddizionaleRegionaleSospesa).HasPrecision(9, 2);
        }
    }
}
