/*
 * Sets up the transport reason entity as the parent of documentimagazzino and movimentimagazzino.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class causalitrasporto : IEntityTypeConfiguration<Libreria.Model.causalitrasporto>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.causalitrasporto> modelBuilder)
        {
            // Each child refers to a transport reason only once, through IdCausaleTrasporto, so
            // unsuffixed navigation names cannot be confused.
            modelBuilder.HasMany(z => z.documentimagazzino)
                        .WithOne(z => z.causalitrasporto)
                        .HasForeignKey(z => z.IdCausaleTrasporto);

            modelBuilder.HasMany(z => z.movimentimagazzino)
                        .WithOne(z => z.causalitrasporto)
                        .HasForeignKey(z => z.IdCausaleTrasporto);
        }
    }
}
