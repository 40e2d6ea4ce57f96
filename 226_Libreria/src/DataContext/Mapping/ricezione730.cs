/*
 * The configuration is empty, so ricezione730 is mapped only by EF Core conventions and any
 * attributes on the model.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class ricezione730 : IEntityTypeConfiguration<Model.ricezione730>
    {
        public void Configure(EntityTypeBuilder<Model.ricezione730> modelBuilder)
        {
        }
    }

}
