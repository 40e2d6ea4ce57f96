/*
 * Maps tributi so that each row belongs to one aziende row via IdAzienda. tributiutilizzo rows
 * refer to a tributi row in two separate roles, and three amount columns get fixed precision.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class tributi : IEntityTypeConfiguration<Model.tributi>
    {
        public void Configure(EntityTypeBuilder<Model.tributi> modelBuilder)
        {
            modelBuilder
                .HasOne(z => z.aziende)
                .WithMany(z => z.tributi)
                .HasForeignKey(z => z.IdAzienda);

            modelBuilder.HasMany(z => z.tributiutilizzo)
                .WithOne(z => z.tributi)
                .HasForeignKey(z => z.IdTributi);

            // This second link to the same dependent type has its own navigation pair and key,
            // IdTributoProvenienza, so EF Core does not confuse it with the IdTributi link.
            modelBuilder.HasMany(z => z.tributiutilizzo_IdTributoProvenienza)
                .WithOne(z => z.tributi_IdTributoProvenienza)
                .HasForeignKey(z => z.IdTributoProvenienza);

            // Largest values: Importo 9999999.99, DetrazioneAbitazione 9999.99, Interessi
            // 999999.99.
            modelBuilder.Property(x => x.Importo).HasPrecision(9, 2);
            modelBuilder.Property(x => x.DetrazioneAbitazione).HasPrecision(6, 2);
            modelBuilder.Property(x => x.Interessi).HasPrecision(8, 2);
        }

    }
}
