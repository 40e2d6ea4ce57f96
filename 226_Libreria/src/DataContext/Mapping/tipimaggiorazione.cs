/*
 * Links each tipimaggiorazione row to the contract and pay-item rows that refer to it, naming the
 * foreign key on each dependent side.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Libreria.DataContext.Mapping;

namespace Libreria.DataContext.Mapping
{
    public class tipimaggiorazione : IEntityTypeConfiguration<Libreria.Model.tipimaggiorazione>
    {
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.tipimaggiorazione> modelBuilder)
        {
            modelBuilder.HasMany(z => z.contrattimaggiorazioni).WithOne(z => z.tipimaggiorazione).HasForeignKey(z => z.IdTipiMaggiorazione);
            // Pay items refer to their type through CollegamentoMaggiorazione, not an Id-named
            // property.
            modelBuilder.HasMany(z => z.vocipaga).WithOne(z => z.tipimaggiorazione).HasForeignKey(z => z.CollegamentoMaggiorazione);
        }
    }
}
