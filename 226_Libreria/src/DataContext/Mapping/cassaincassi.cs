/*
 * Maps cassaincassi rows to the cassa they belong to and to a tipiincassi row through
 * IdTipoIncasso, and stores Valore with two decimals up to 999999.99.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
namespace Libreria.DataContext.Mapping
{
    public class cassaincassi : IEntityTypeConfiguration<Libreria.Model.cassaincassi>
    {
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.cassaincassi> modelBuilder)
        {
            // This is the same relationship as the cassaincassi collection on cassa, declared from
            // this side.
            modelBuilder.HasOne(z => z.cassa).WithMany(z => z.cassaincassi).HasForeignKey(z => z.IdCassa);
            modelBuilder.HasOne(z => z.tipiincassi).WithMany(z => z.cassaincassi).HasForeignKey(z => z.IdTipoIncasso);
            modelBuilder.Property(x => x.Valore).HasPrecision(8, 2);
        }
    }
}
