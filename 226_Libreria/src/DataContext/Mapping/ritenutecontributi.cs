/*
 * Ties each ritenutecontributi row to its ritenuteenti parent through IdEnte and sets decimal
 * precision for seven amount columns.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;
using System.ComponentModel.DataAnnotations;
using System.Reflection.Emit;
namespace Libreria.DataContext.Mapping
{
    public class ritenutecontributi : IEntityTypeConfiguration<Model.ritenutecontributi>
    {
        public void Configure(EntityTypeBuilder<Model.ritenutecontributi> modelBuilder)
        {

            modelBuilder.HasOne(z => z.ritenuteenti).WithMany(z => z.ritenutecontributi).HasForeignKey(z => z.IdEnte);
            // Precision (6, 2) caps Minimale and the four CtrAzienda and CtrDipendente columns at
            // 9999.99.
            modelBuilder.Property(x => x.Minimale).HasPrecision(6, 2);
            // Massimale1 and Massimale2 get (8, 2), which allows values up to 999999.99.
            modelBuilder.Property(x => x.Massimale1).HasPrecision(8, 2);
            modelBuilder.Property(x => x.Massimale2).HasPrecision(8, 2);
            modelBuilder.Property(x => x.CtrAzienda1).HasPrecision(6, 2);
            modelBuilder.Property(x => x.CtrAzienda2).HasPrecision(6, 2);
            modelBuilder.Property(x => x.CtrDipendente1).HasPrecision(6, 2);
            modelBuilder.Property(x => x.CtrDipendente2).HasPrecision(6, 2);

        }
    }

}
