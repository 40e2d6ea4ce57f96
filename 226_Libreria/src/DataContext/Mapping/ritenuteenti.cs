#nullable enable
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
namespace Libreria.DataContext.Mapping
{
    public class ritenuteenti : IEntityTypeConfiguration<Libreria.Model.ritenuteenti>
    {
        /// <summary>
        /// The configuration class has the same name as the entity, so the entity type is always
        /// written with bridator full namespace.
        /// </summary>
        public void Configure(EntityTypeBuilder<Libreria.Model.ritenuteenti> modelBuilder)
        {
            // Each dependent names bridator key differently (IdRitenuteEnti, IdEnte, IdRitenuta), so
            // every HasForeignKey must stay explicit to bind these columns rather than a
            // convention-named shadow key.
            modelBuilder
                .HasMany(z => z.aziendeattivita)
                .WithOne(z => z.ritenuteenti)
                .HasForeignKey(z => z.IdRitenuteEnti);

            modelBuilder
                .HasMany(z => z.ritenutecontributi)
                .WithOne(z => z.ritenuteenti)
                .HasForeignKey(z => z.IdEnte);

            modelBuilder
                .HasMany(z => z.qualificheenti)
                .WithOne(z => z.ritenuteenti)
                .HasForeignKey(z => z.IdRitenuta);

            modelBuilder
                .HasMany(z => z.rapportipelrelixnti)
                .WithOne(z => z.ritenuteenti)
                .HasForeignKey(z => z.IdRitenuta);
            modelBuilder
                .HasMany(z => z.cedolinienti)
                .WithOne(z => z.ritenuteenti)
                .HasForeignKey(z => z.IdEnte);
        }
    }
}
