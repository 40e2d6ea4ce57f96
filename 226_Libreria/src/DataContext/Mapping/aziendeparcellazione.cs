/*
 * Maps the billing settings of a company. Each row belongs to one company through IdAzienda and to
 * one codiciiva row through CodiceEsenzioneIVA, so that key's type has to match the key of
 * codiciiva. Each fee column gets a fixed decimal size.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class aziendeparcellazione : IEntityTypeConfiguration<Libreria.Model.aziendeparcellazione>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.aziendeparcellazione> modelBuilder)
        {
            // Parent aziende 1,1 --> 0,N aziendeparcellazione (aziendeparcellazione_aziende)
            modelBuilder.HasOne(z => z.aziende).WithMany(z => z.aziendeparcellazione).HasForeignKey(z => z.IdAzienda);

            // Parent codiciiva 1,1 --> 0,N aziendeparcellazione (aziendeparcellazione_codiciiva)
            modelBuilder.HasOne(z => z.codiciiva).WithMany(z => z.aziendeparcellazione).HasForeignKey(z => z.CodiceEsenzioneIVA);

            // The flat fee allows up to 999999.99. Each per-item fee below has precision 5 and
            // scale 2, so it stops at 999.99.
            modelBuilder.Property(x => x.CompensoForfettario).HasPrecision(8, 2);
            modelBuilder.Property(x => x.CompensoMovimentiContabili).HasPrecision(5, 2);
            modelBuilder.Property(x => x.CompensoMovimentiIVA).HasPrecision(5, 2);
            modelBuilder.Property(x => x.CompensoCedolinoPaga).HasPrecision(5, 2);
            modelBuilder.Property(x => x.CompensoDelega).HasPrecision(5, 2);
            modelBuilder.Property(x => x.CompensoFattureEmesse).HasPrecision(5, 2);
        }
    }
}
