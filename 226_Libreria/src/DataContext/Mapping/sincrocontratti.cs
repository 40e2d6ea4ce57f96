/*
 * Configure adds no relationships, keys or column settings, so sincrocontratti follows Entity
 * Framework Core conventions alone.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class sincrocontratti : IEntityTypeConfiguration<Model.sincrocontratti>
    {
        public void Configure(EntityTypeBuilder<Model.sincrocontratti> modelBuilder)
        {



        }
    }

}
