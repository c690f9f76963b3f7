/*
 * Names the four quarters with values 1 to 4, matching quarter numbers.
 */
namespace TorsaVan
{
    enum Quarter
    {
        First = 1,
        Second = 2,
        Third = 3,
        Fourth = 4
    }
}
