/*
 * Maps utfproduzione for Entity Framework Core, linking each production row to one aziendesedi
 * site through IdSede.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class utfproduzione : IEntityTypeConfiguration<Libreria.Model.utfproduzione>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.utfproduzione> modelBuilder)
        {
            modelBuilder.HasOne(z => z.aziendesedi)
                  .WithMany(z => z.utfproduzione)
                  .HasForeignKey(z => z.IdSede);

            // Four digits with two decimals cap both Capacita and Grado at 99.99.
            modelBuilder.Property(x => x.Capacita).HasPrecision(4, 2);
            modelBuilder.Property(x => x.Grado).HasPrecision(4, 2);
        }
    }
}
