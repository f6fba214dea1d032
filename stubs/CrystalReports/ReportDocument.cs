// Stand-in for CrystalDecisions.CrystalReports.Engine.ReportDocument (Crystal Reports runtime, not to
// be had here). It does not read or render the .rpt: it keeps the report file it was loaded from and
// the parameter values set on it, which the stand-in viewer shows.
using System;
using System.Collections.Generic;
using System.IO;

namespace CrystalDecisions.CrystalReports.Engine
{
    public class ReportDocument : IDisposable
    {
        private readonly Dictionary<string, object> parameterValues = new Dictionary<string, object>();

        /// <summary>The report file loaded, or null before Load.</summary>
        public string FileName { get; private set; }

        /// <summary>The parameter values set, by parameter name, in the order they were first set.</summary>
        public IDictionary<string, object> ParameterValues
        {
            get { return parameterValues; }
        }

        /// <summary>Like the real document, a missing report file is refused.</summary>
        public void Load(string filename)
        {
            if (!File.Exists(filename))
                throw new FileNotFoundException("Load report failed: the report file does not exist.", filename);
            FileName = filename;
        }

        public void SetParameterValue(string name, object val)
        {
            parameterValues[name] = val;
        }

        public void Close()
        {
            FileName = null;
            parameterValues.Clear();
        }

        public void Dispose()
        {
            Close();
        }
    }
}
