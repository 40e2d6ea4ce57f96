/*
 * Configures apprendistato with one parent and two child collections. Each row belongs to a
 * contratti row through IdContratto, and both rapportilavorovarianti and apprendistatodecorrenze
 * rows point back to it through IdApprendistato.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class apprendistato : IEntityTypeConfiguration<Libreria.Model.apprendistato>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.apprendistato> modelBuilder)
        {
            modelBuilder
                .HasOne<Libreria.Model.contratti>(z => z.contratti)
                .WithMany(z => z.apprendistato)
                .HasForeignKey(z => z.IdContratto);

            // Both child tables call their key column IdApprendistato, but each uses its own
            // navigation pair, so they remain separate relationships.
            modelBuilder
                .HasMany<Libreria.Model.rapportilavorovarianti>(z => z.rapportilavorovarianti)
                .WithOne(z => z.apprendistato)
                .HasForeignKey(z => z.IdApprendistato);

            modelBuilder
                .HasMany<Libreria.Model.apprendistatodecorrenze>(z => z.apprendistatodecorrenze)
                .WithOne(z => z.apprendistato)
                .HasForeignKey(z => z.IdApprendistato);

        }
    }
}
