/*
 * Links integrazioni to a parent contratti row through IdContratto and to two child collections,
 * rapportilavorovarianti and integrazioniprofili, each tied back by its own foreign key.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
    public class integrazioni : IEntityTypeConfiguration<Libreria.Model.integrazioni>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.integrazioni> modelBuilder)
        {
            modelBuilder.HasOne(z => z.contratti)
                .WithMany(z => z.integrazioni)
                .HasForeignKey(z => z.IdContratto);

            modelBuilder.HasMany(z => z.rapportilavorovarianti)
                .WithOne(z => z.integrazioni)
                .HasForeignKey(z => z.IdIntegrazione);	

            // The integrazioniprofili mapping configures this same relationship from the child
            // side, so both must name the same navigations and IdIntegrazioni.
            modelBuilder.HasMany(z => z.integrazioniprofili)
                .WithOne(z => z.integrazioni)
                .HasForeignKey(z => z.IdIntegrazioni);

        }
    }
}
