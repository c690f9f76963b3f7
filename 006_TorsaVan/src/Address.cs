/*
 * Holds a contact address as public fields; getAddress returns only the first street line, and
 * Print writes a fixed heading rather than any field values.
 */
using System;

namespace TorsaVan
{
    public class Address
    {
        public string streetName1;
        public string streetName2;
        public string city;
        public string state;
        public string zip;
        public string phone;
        public string fax;
        public string email;

        public Address()
        {

        }

        public String getAddress()
        {
            return this.streetName1;
        }

        public void Print()
        {
            Console.WriteLine("Address");
        }
    }
}
