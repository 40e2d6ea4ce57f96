/*
 * Configures with EF Core the stock-level row, linking it to a stock movement line and a depot and
 * setting the precision of Esistenza.
 */
using System.Xml.Serialization;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;

#region LINQ
namespace Libreria.DataContext.Mapping
    {
    public class movimentimagazzinoesistenza : IEntityTypeConfiguration<Model.movimentimagazzinoesistenza>
        {
        public void Configure(EntityTypeBuilder<Model.movimentimagazzinoesistenza> modelBuilder)
            {
            // The key property keeps the lowercase spelling Idmovimentimagazzinoarticoli, the same
            // spelling the line mapping uses for its side of this link.
            modelBuilder.HasOne(z => z.movimentimagazzinoarticoli).WithMany(z => z.movimentimagazzinoesistenza).HasForeignKey(z => z.Idmovimentimagazzinoarticoli);
            modelBuilder.HasOne(z => z.deposito).WithMany(z => z.movimentimagazzinoesistenza).HasForeignKey(z => z.IdDeposito);
            modelBuilder.Property(x => x.Esistenza).HasPrecision(12, 5);
            }
        }
    }
#endregion
