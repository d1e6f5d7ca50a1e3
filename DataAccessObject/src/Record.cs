/*
 * Holds one row as field values keyed by name, filled by DAO.ReaderToRecord through setFieldValue
 * and read back through typed getters. Each getter returns a fixed default ("", 0 or false) both
 * when the field is missing and when conversion fails, and it logs only the conversion failure.
 */
using System;
using System.Collections;
namespace DataAccessObject
{
    public class Record
    {
        //logger for this record
        private readonly log4net.ILog logger;
        //Hashtable, code incase needed to dynamically expand record by
        //context on what records fields are set
        private Hashtable htFields;
        #region Constructors

        public Record()
        {
            logger = log4net.LogManager.GetLogger(typeof(Record));
            // Keys are compared case-sensitively by default, so "Name" and "name" are separate
            // fields.
            htFields = new Hashtable();
        }

        #endregion

        #region Functions

        /**
         * Returns an arraylist of the fields in the record
         */
        public ArrayList getFieldNames()
        {
            ArrayList alRetVal = new ArrayList();      
            // Names come out in the Hashtable's internal order, not the column order of the query.
            foreach(DictionaryEntry dDict in htFields)
                alRetVal.Add(Convert.ToString(dDict.Key));
             
            return alRetVal;
        }

        /**
         * Updates fields value
         */
        public void setFieldValue(string sName, object oValue)
        {
            try
            {
                // Setting an existing name replaces its value, so a name never appears twice. A
                // null name throws inside and is only logged.
                if (htFields.ContainsKey(sName) == true)
                    htFields[sName] = oValue;
                else
                    htFields.Add(sName, oValue);
            }
            catch (Exception e)
            {
                logger.Error("Exception in Record.setFieldValue: " + e.Message);
            }
        }

        /**
         * Returns field as string
         */
        public string getFieldAsString(string sName)
        {
            try
            {
                // A DBNull value converts to an empty string, the same result as a missing field.
                if (htFields.ContainsKey(sName) == true)
                    return Convert.ToString(htFields[sName]);
                else
                    return "";
            }
            catch (Exception e)
            {
                logger.Error("Exception in Record.getFieldAsString: " + e.Message);
                return "";
            }
        }

        /**
         * Returns field as int
         */
        public int getFieldAsInt(string sName)
        {
            try
            {
                // Floating values round to the nearest even integer: 2.5 gives 2 and 3.7 gives 4.
                // DBNull or a non-numeric string throws and yields 0.
                if (htFields.ContainsKey(sName) == true)
                    return Convert.ToInt32(htFields[sName]);
                else
                    return 0;
            }
            catch (Exception e)
            {
                logger.Error("Exception in Record.getFieldAsInt: " + e.Message);
                return 0;
            }
        }

        /**
         * Returns field as boolean
         */
        public bool getFieldAsBoolean(string sName)
        {
            try
            {
                // Strings must read "True" or "False" in any case. The string "1" throws and
                // yields false, while a numeric 1 gives true.
                if (htFields.ContainsKey(sName) == true)
                    return Convert.ToBoolean(htFields[sName]);
                else
                    return false;
            }
            catch (Exception e)
            {
                logger.Error("Exception in getFieldAsBoolean: " + e.Message);
                return false;
            }
        }
        #endregion
    }
}
