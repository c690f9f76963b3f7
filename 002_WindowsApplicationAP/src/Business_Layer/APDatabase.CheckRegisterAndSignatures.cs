/*
 * Reads AP report data and stored signature images from the database through LINQ queries over a
 * MyDatabaseContext. Each query method creates a new context in the shared db field from the
 * connectionString set by the constructor, projects rows into report or model objects, and
 * materializes them before returning. Errors are shown in a message box instead of being thrown,
 * so callers get back whatever value the method started with. The signature readers use
 * ByteArrayToImage to turn stored bytes into Bitmap objects during the projection.
 */
using C1.Win.C1Ribbon;
using C1.Win.C1Input;
using C1.Win.C1FlexGrid;
using C1.Win.C1InputPanel;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Data.SqlClient;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using C1.Win.C1Command;
using Xml = System.Xml;
using WindowsApplication_AP.Business_Layer;
using System.Data.Linq;


namespace WindowsApplication_AP.Business_Layer
{
    partial class APDatabase
    {
        public APDatabase()
        {
            db = null;
            // The string is copied once, so a later change to the global connection string does
            // not affect an existing instance.
            connectionString = APGlobalVariables.dbConnectionString;
            vendors = null;
            depts = null;
        }

        #region AP Reports

        #region Check Register
        public List<CheckRegisterRpt> readCheckRegister(CheckRegisterReportOptions options)
        {

            // Stays null if the query throws, so callers must handle a null list as well as an
            // empty one.
            List<CheckRegisterRpt> result = null;

            try
            {
                db = new MyDatabaseContext(connectionString);

                // Both date bounds are inclusive and only one checking account is matched. A start
                // date after the end date yields an empty list rather than an error.
                var AP_CheckRegister = from a in db.AP_Payments
                                       where a.CheckDate >= options.startDate && a.CheckDate <= options.endDate
                                              && a.CheckingAccount == options.idMainCheckRegister
                                       select new CheckRegisterRpt
                                       {
                                           id = a.Id,
                                           checkAmount = (decimal)a.AmtToPay,
                                           checkDate = a.CheckDate,
                                           payableTo = a.VendorName,
                                           checkNumber = a.CheckNumber
                                       };

                result = AP_CheckRegister.ToList();

            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Check Register Launch Report Error");
            }

            return result;
        }
        #endregion

        
        #region GL Setup

        public GLSetup readGLSetup()
        {
            // If the query throws, this empty GLSetup is returned. If the table has no rows,
            // FirstOrDefault replaces it with null.
            GLSetup result = new GLSetup();

            try
            {
                db = new MyDatabaseContext(connectionString);

                var AP_GLSetup = from a in db.GL_Setup
                                 select new GLSetup
                                 {
                                     id = a.Id,
                                     businessYearEnd = a.BusinessYearEnd
                                 };

                // Only the first row is read, so any further GL_Setup rows are ignored.
                result = AP_GLSetup.FirstOrDefault();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Read GL Setup");
            }
            return result;
        }
        #endregion


        #region Vendor Summary Report
        public List<MainVendor> ReadRegisterUnregisterVendorsByInvoiceDate(DateTime startDate, DateTime endDate)
        {

            // Starts empty, so a failed query returns an empty list rather than null.
            List<MainVendor> result = new List<MainVendor>();

            try
            {
                db = new MyDatabaseContext(connectionString);

                // Produces one entry per ledger row in the date range, so a vendor with three
                // invoices appears three times. The rows are not grouped or deduplicated.
                var AP_Vendors = from a in db.AP_Ledger
                                 where (a.InvoiceDate >= startDate && a.InvoiceDate <= endDate)

                                 select new MainVendor
                                 {
                                     // Ledger rows without a vendor get id 0, take their name from
                                     // VendorItemDesc and use "N/A" as vendorID. This keeps
                                     // unregistered payees in the report next to registered
                                     // vendors.
                                     id = a.IdVendor == null ? 0 :(long)a.IdVendor,
                                     vendorName = a.IdVendor == null ? a.VendorItemDesc : a.Main_Vendors.VendorName,
                                     vendorID = a.IdVendor == null ? "N/A" : a.Main_Vendors.VendorID
                                 };


                result = AP_Vendors.ToList();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "List Vendors Launch Report");
            }

            return result;
        }
        #endregion

        #endregion  // AP Reports 

        #region Signatures

        private string PostedToGL(bool? posted)
        {
            // A null flag and false both map to "No", and only true gives "Yes".
            if (posted == null || posted == false)
                return "No";
            
            return "Yes";            
        }

        public Image ByteArrayToImage(byte[] byteArrayIn)
        {
            // The stream is neither rewound nor disposed here. Bitmap reads from the start of the
            // stream, and GDI+ needs the stream to stay open for as long as the image is in use.
            MemoryStream ms = new MemoryStream();
            ms.Write(byteArrayIn, 0, byteArrayIn.Length);
            Bitmap bp = new Bitmap(ms);
            return bp;
        }

        private byte[] ImageToByteArray(Image imageIn)
        {

            using (MemoryStream ms = new MemoryStream())
            {
                imageIn.Save(ms, System.Drawing.Imaging.ImageFormat.Png);
                // GetBuffer returns the stream's internal array, which can be longer than the
                // bytes that Save wrote.
                return ms.GetBuffer();
            }
        }

        public List<MainSignature> readSignature()
        {
            List<MainSignature> result = new List<MainSignature>();

            try
            {
                db = new MyDatabaseContext(connectionString);

                // Every signature row is loaded and decoded into an image, so the cost grows with
                // the number and size of the stored images.
                var procs = from a in db.Main_Signature

                            select new MainSignature
                            {
                                id = a.Id,
                                description = a.Description,
                                signatureImage = ByteArrayToImage(a.SignatureImage.ToArray())
                            };
                result = procs.ToList();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Read Main Signature");
            }

            return result;
        }

        public MainSignature readSignature(long id)
        {
            // Returned unchanged only when the query throws. When no row has the given id,
            // FirstOrDefault makes the result null.
            MainSignature result = new MainSignature();
            try
            {
                db = new MyDatabaseContext(connectionString);

                var procs = from a in db.Main_Signature
                            where a.Id == id
                            select new MainSignature
                            {
                                id = a.Id,
                                description = a.Description,
                                signatureImage = ByteArrayToImage(a.SignatureImage.ToArray())
                            };
                result = procs.FirstOrDefault();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Read Main Signature");
            }

            return result;
        }

        #endregion


    }
}
