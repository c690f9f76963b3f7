/*
 * Deletes vendor and department records and stores and loads signature images in a database, using
 * a LINQ to SQL context for most work and a direct SQL Server Compact command to empty a
 * Departments table. Most methods build a fresh MyDatabaseContext into the shared dbMyDB field,
 * open its connection, query or queue changes, then close it in a finally block; writeSignature
 * uses a local context instead. Exceptions are shown in a message box and not rethrown, so callers
 * can't tell success from failure. Images become JPEG bytes through ImageToByteArray on write and
 * are rebuilt into Bitmaps by ByteArrayToImage on read.
 */
using C1.Win.C1FlexGrid;
using System;
using System.Collections.Generic;
using System.Data.Linq;
using System.Data.SqlClient;
using System.Data.SqlServerCe;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace WindowsApplication_GL.Business_Layer
{
    internal partial class DBase
    {
        public DBase()
        {
            // Read once at construction; every context this instance creates later connects with
            // this value.
            strConnString = VeltaTec.dbConnectionString;

            vendors = null;
            depts = null;
        }

        public void deleteMainVendors(long id)
        {

            
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                var vendor = (from iVendorDetail in dbMyDB.Main_Vendors
                              where iVendorDetail.Id == id
                              select iVendorDetail).FirstOrDefault();


                // An unknown id gives null here, so nothing is deleted and no message appears.
                if (vendor != null)
                {
                    // Each detail row reached through the vendor's association is queued for
                    // deletion, so the single SubmitChanges below removes the details and the
                    // vendor together.
                    foreach(Main_VendorDetails detail in vendor.Main_VendorDetails)
                    {
                        dbMyDB.Main_VendorDetails.DeleteOnSubmit(detail);
                    }

                    dbMyDB.Main_Vendors.DeleteOnSubmit(vendor);
                    dbMyDB.SubmitChanges();
                }
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "AME - COA");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }


        }


        public void deleteMainDepartments(long id)
        {

            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                var dept = (from iDepartmentDetail in dbMyDB.Main_Departments
                            where iDepartmentDetail.Id == id
                            select iDepartmentDetail).FirstOrDefault();


                if (dept != null)
                {

                    // Only the department row itself is queued; no related rows are touched by
                    // this overload.
                    dbMyDB.Main_Departments.DeleteOnSubmit(dept);
                    dbMyDB.SubmitChanges();
                }
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "AME - Department");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }


        /// <summary>
        /// Unlike the id overload, this one takes its own connection string and talks to a SQL
        /// Server Compact database instead of using strConnString.
        /// </summary>
        public void deleteMainDepartments(string mainDeptStrConn)
        {
            try
            {
                // delete the departments
                SqlCeConnection conn = new SqlCeConnection(mainDeptStrConn);
                conn.Open();
                // The condition 1 = 1 matches every row, so the whole Departments table is
                // emptied.
                SqlCeCommand command = new SqlCeCommand("DELETE FROM [Departments] WHERE 1 = 1 ", conn);
                command.ExecuteNonQuery();
                conn.Close();
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "GL - Delete All Departments");
            }
        }

        public Image ByteArrayToImage(byte[] byteArrayIn)
        {
            MemoryStream ms = new MemoryStream();
            // The stream is left undisposed because a Bitmap built from a stream needs that stream
            // to stay open for the Bitmap's lifetime.
            ms.Write(byteArrayIn, 0, byteArrayIn.Length);
            Bitmap returnImage = new Bitmap(ms);
            Image imagem = returnImage;

            return imagem;
        }

        private byte[] ImageToByteArray(Image imageIn)
        {
            using (var ms = new MemoryStream())
            {
                // Saved as JPEG whatever the source format, so stored signatures are
                // lossy-compressed.
                imageIn.Save(ms, System.Drawing.Imaging.ImageFormat.Jpeg);
                return ms.GetBuffer();
            }
        }

        // signatures...

        public List<MainSignatureTable> readSignature()
        {
            List<MainSignatureTable> returnList = new List<MainSignatureTable>();
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                // LINQ to SQL lets a local method run in the final projection, so each row is
                // fetched and its blob turned into a Bitmap on the client. If one blob fails to
                // convert, the exception skips this assignment and the empty list from above is
                // returned.
                returnList = (from iSignature in dbMyDB.Main_Signature
                              select new MainSignatureTable
                              {
                                  id = iSignature.Id,
                                  description = iSignature.Description,
                                  // convert from blob to bitmap
                                  signatureImage = ByteArrayToImage(iSignature.SignatureImage.ToArray())

                              }).ToList();
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "readSignature");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }

            return returnList;
        }


        public MainSignatureTable readSignature(long id)
        {

            // FirstOrDefault below replaces this with null when no row has the id; the empty
            // object survives only when the query throws.
            MainSignatureTable returnSignature = new MainSignatureTable();

            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                returnSignature = (from iSignature in dbMyDB.Main_Signature
                                   where iSignature.Id == id
                                   select new MainSignatureTable
                                   {
                                       id = iSignature.Id,
                                       description = iSignature.Description,
                                       // convert from blob to bitmap
                                       signatureImage = ByteArrayToImage(iSignature.SignatureImage.ToArray())

                                   }).FirstOrDefault();
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "AME - readSignatureImage(Id)");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }

            return returnSignature;
        }



        public void writeSignature(Image signatureIn, string signatureName, bool selected)
        {
            // This local hides the shared field, so the method leaves dbMyDB alone, and the null
            // check in finally covers a constructor that throws before assignment.
            MyDatabaseContext dbMyDB = null;
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();
               

                // convert bitmap to blob
                byte[] imageAsByteArray = ImageToByteArray(signatureIn);

                Main_Signature signature = new Main_Signature
                {
                    Description = signatureName,
                    SignatureImage = imageAsByteArray
                };

                // The insert is queued here and reaches the database when SubmitChanges runs.
                dbMyDB.Main_Signature.InsertOnSubmit(signature);
                dbMyDB.SubmitChanges();
                
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "AME - writeSignatureImage");
            }
            finally
            {
                if (dbMyDB != null)
                    dbMyDB.Connection.Close();
            }


        }
    }
}
