/*
 * Sets up the fund contribution entity as a child of a fund. It also fixes the precision and scale
 * of its rate and amount columns instead of leaving them to a default chosen by EF Core.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class casseedilicontributi : IEntityTypeConfiguration<Libreria.Model.casseedilicontributi>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.casseedilicontributi> modelBuilder)
        {
            // Mirrors the link set in the fund mapping, using the same IdCasseEdili key, so the
            // two declarations must stay in agreement.
            modelBuilder.HasOne(z => z.casseedili)
                        .WithMany(z => z.casseedilicontributi)
                        .HasForeignKey(z => z.IdCasseEdili);

            // Precision 5 with scale 3 keeps three decimals and two integer digits, so each rate
            // can go up to 99.999. Most columns below share this shape.
            modelBuilder.Property(x => x.CtrCassaEdileAzienda).HasPrecision(5, 3);
            modelBuilder.Property(x => x.CtrCassaEdileDipendente).HasPrecision(5, 3);
            modelBuilder.Property(x => x.CtrQuoteProvincialiAzienda).HasPrecision(5, 3);
            modelBuilder.Property(x => x.CtrQuoteProvincialiDipendente).HasPrecision(5, 3);
            modelBuilder.Property(x => x.CtrQuoteNazionaliAzienda).HasPrecision(5, 3);
            modelBuilder.Property(x => x.CtrQuoteNazionaliDipendente).HasPrecision(5, 3);
            modelBuilder.Property(x => x.CtrApeAzienda).HasPrecision(5, 3);
            modelBuilder.Property(x => x.CtrApesAzienda).HasPrecision(5, 3);
            modelBuilder.Property(x => x.CtrFormazioneAzienda).HasPrecision(5, 3);
            modelBuilder.Property(x => x.CtrCptAzienda).HasPrecision(5, 3);
            modelBuilder.Property(x => x.CtrAltro1Azienda).HasPrecision(5, 3);
            modelBuilder.Property(x => x.CtrAltro2Azienda).HasPrecision(5, 3);
            modelBuilder.Property(x => x.CtrAltro3Azienda).HasPrecision(5, 3);
            modelBuilder.Property(x => x.CtrAltro4Azienda).HasPrecision(5, 3);
            // Precision 4 with scale 2 allows at most 99.99.
            modelBuilder.Property(x => x.QuotaAssoggettamentoFiscale).HasPrecision(4, 2);
            modelBuilder.Property(x => x.CtrAssociativi).HasPrecision(5, 3);
            modelBuilder.Property(x => x.CtrAssociativiFuoriProvincia).HasPrecision(5, 3);
            modelBuilder.Property(x => x.CtrApprendistiIndustria).HasPrecision(5, 3);
            modelBuilder.Property(x => x.CtrApprendistiArtigiani).HasPrecision(5, 3);
            // Same 99.99 ceiling as the fiscal quota above.
            modelBuilder.Property(x => x.ValoreOrarioMensaSoggetto).HasPrecision(4, 2);
            // Precision 5 with scale 2 allows at most 999.99, one integer digit more than the
            // columns with precision 4.
            modelBuilder.Property(x => x.ContributoMinimoApe).HasPrecision(5, 2);
        }
    }
}
