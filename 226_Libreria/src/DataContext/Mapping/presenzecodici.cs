/*
 * Configures an attendance code as the parent of six child collections, each linked by a foreign
 * key on the child entity. No column precision is set here.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
    public class presenzecodici : IEntityTypeConfiguration<Libreria.Model.presenzecodici>
    {
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.presenzecodici> modelBuilder)
        {
            // Pay items refer to the code through CollegamentoPresenze rather than through a key
            // named after the code.
            modelBuilder.HasMany(z => z.vocipaga).WithOne(z => z.presenzecodici).HasForeignKey(z => z.CollegamentoPresenze);
            // This relation and the one with presenzecommesse are also defined in their own
            // configurations, both on IdCodicePresenza, so each pair must keep the same key name.
            modelBuilder.HasMany(z => z.presenze).WithOne(z => z.presenzecodici).HasForeignKey(z => z.IdCodicePresenza);
            modelBuilder.HasMany(z => z.giustificativiassenze).WithOne(z => z.presenzecodici).HasForeignKey(z => z.IdPresenzeCodici);
            modelBuilder.HasMany(z => z.gpcodiciorariodettaglio).WithOne(z => z.presenzecodici).HasForeignKey(z => z.IdPresenzeCodici);
            modelBuilder.HasMany(z => z.gpdatigiornalieridettaglio).WithOne(z => z.presenzecodici).HasForeignKey(z => z.IdPresenzeCodici);
            modelBuilder.HasMany(z => z.presenzecommesse).WithOne(z => z.presenzecodici).HasForeignKey(z => z.IdCodicePresenza);
        }
    }
}
