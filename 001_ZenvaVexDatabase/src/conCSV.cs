using System;
using System.Text;
using System.Data;
using System.Data.OleDb;
using System.IO;
using Microsoft.VisualBasic;
namespace ZenvaVex.Database
{
public class conCSV
{
    private string m_strConnectString;
    const string mcst_strMessageTitle = "CSV System Error Message";
    bool m_blnShowError;
    OleDbConnection m_objCon;
    OleDbCommand m_objCmd;
    OleDbTransaction m_objTra;

    //########/// CSVデータベース接続 ///#############################################################################//
    public conCSV(string strDNM, string strHDR, bool blnShowError = false)
    {
        m_strConnectString = Strings.Replace(
        Strings.Replace("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=[DNM];Extended Properties=\"text;HDR=[HDR];FMT=Delimited\"", "[DNM]", strDNM,
        Compare: Constants.vbBinaryCompare), "[HDR]", strHDR, Compare: Constants.vbBinaryCompare);
        m_blnShowError = blnShowError;
    }
    public conCSV(string strDNM, bool blnShowError = false)
    {
        m_strConnectString = Strings.Replace(
        Strings.Replace("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=[DNM];Extended Properties=\"text;HDR=[HDR];FMT=Delimited\"", "[DNM]", strDNM,
        Compare: Constants.vbBinaryCompare), "[HDR]", "YES", Compare: Constants.vbBinaryCompare);
        m_blnShowError = blnShowError;
    }

    //########/// データセット取得 ///############################################################################//
    public DataTable gfnc_getDataTable(string strSQL)
    {
        DataSet objDs = new DataSet();
        DataTable functionReturnValue = new DataTable();
        try
        {
            OleDbConnection objdcn = new OleDbConnection(m_strConnectString);
            objdcn.Open();
            try
            {
                OleDbCommand objCmd = new OleDbCommand(strSQL, objdcn);
                OleDbDataAdapter objAdp = new OleDbDataAdapter(objCmd);
                try
                {
                    //ロードした行を含めたデータセットが返る
                    objAdp.Fill(objDs);
                    if (objDs.Tables[0].Rows.Count > 0)
                    {
                        functionReturnValue = objDs.Tables[0];
                    }
                    else
                    {
                        functionReturnValue = null;
                    }
                }
                catch (Exception ex)
                {
                    msub_ShowMessage(ex);
                    functionReturnValue = null;
                }
            }
            catch (Exception ex)
            {
                msub_ShowMessage(ex);
                functionReturnValue = null;
            }
            objdcn.Close();
        }
        catch (Exception ex)
        {
            msub_ShowMessage(ex);
            functionReturnValue = null;
        }
        return functionReturnValue;
    }

    //########/// トランザクション開始 ///#############################################################################//
    public bool gfnc_blnBeginTransaction()
    {
        bool functionReturnValue = false;
        try
        {
            m_objCon = new OleDbConnection(m_strConnectString);
            try
            {
                m_objCon.Open();
                try
                {
                    m_objTra = m_objCon.BeginTransaction();
                    try
                    {
                        m_objCmd = new OleDbCommand("", m_objCon);
                        m_objCmd.Transaction = m_objTra;
                        functionReturnValue = true;
                    }
                    catch (Exception ex)
                    {
                        msub_ShowMessage(ex);
                    }
                }
                catch (Exception ex)
                {
                    msub_ShowMessage(ex);
                }
                // Opened but not begun: the caller calls no end method, so the connection closes here.
                if (!functionReturnValue) m_objCon.Close();
            }
            catch (Exception ex)
            {
                msub_ShowMessage(ex);
            }
        }
        catch (Exception ex)
        {
            msub_ShowMessage(ex);
        }
        return functionReturnValue;
    }

    //########/// トランザクション中の更新系SQL実行 ///#############################################################################//
    public bool gfnc_blnExecute(string strSQL)
    {
        bool functionReturnValue = false;
        try
        {
            m_objCmd.CommandText = strSQL;
            try
            {
                m_objCmd.ExecuteNonQuery();
                return true;
            }
            catch (Exception ex)
            {
                msub_ShowMessage(ex);
            }
        }
        catch (Exception ex)
        {
            msub_ShowMessage(ex);
        }
        return functionReturnValue;
    }

    //########/// トランザクション終了 ///#############################################################################//
    public bool gfnc_blnEndTransaction(bool blnSuccess)
    {
        bool functionReturnValue = false;
        if (blnSuccess)
        {
            m_objTra.Commit();
            functionReturnValue = true;
        }
        else
        {
            m_objTra.Rollback();
        }
        m_objCmd.Connection.Close();
        m_objCon.Close();
        return functionReturnValue;
    }

    //########/// 単発更新系実行 ///#############################################################################//
    public bool gfnc_blnTransaction(string strSQL)
    {
        bool functionReturnValue = false;
        try
        {
            OleDbConnection objdcn = new OleDbConnection(m_strConnectString);
            try
            {
                objdcn.Open();
                try
                {
                    OleDbTransaction objTra = objdcn.BeginTransaction();
                    try
                    {
                        OleDbCommand objCmd = new OleDbCommand("", objdcn);
                        objCmd.Transaction = objTra;
                        try
                        {
                            objCmd.CommandText = strSQL;
                            try
                            {
                                objCmd.ExecuteNonQuery();
                                objTra.Commit();
                                functionReturnValue = true;
                            }
                            catch(Exception ex)
                            {
                                msub_ShowMessage(ex);
                                objTra.Rollback();
                            }
                        }
                        catch (Exception ex)
                        {
                            msub_ShowMessage(ex);
                        }
                        objCmd.Connection.Close();
                    }
                    catch (Exception ex)
                    {
                        msub_ShowMessage(ex);
                    }
                }
                catch (Exception ex)
                {
                    msub_ShowMessage(ex);
                }
            }
            catch (Exception ex)
            {
                msub_ShowMessage(ex);
            }
            objdcn.Close();
        }
        catch (Exception ex)
        {
            msub_ShowMessage(ex);
        }
        return functionReturnValue;
    }

    private void msub_ShowMessage(Exception ex)
    {
        if (m_blnShowError)
        {
            Interaction.MsgBox(ex.Message, MsgBoxStyle.Critical, mcst_strMessageTitle);
        }
    }

    public string[] gfnc_strFileList(string strPath)
    {
        int lngCnt;
        string[] functionReturnValue = null;
        lngCnt = 0;
        functionReturnValue = new string[1];
        foreach(string strFile in System.IO.Directory.GetFiles(strPath, "*.csv"))
        {
            functionReturnValue = (string[])Microsoft.VisualBasic.CompilerServices.Utils.CopyArray(functionReturnValue, new string[lngCnt + 1]);
            functionReturnValue[lngCnt] = Path.GetFileName(strFile);
            lngCnt++;
        }
        if (lngCnt == 0)
        {
            functionReturnValue = null;
        }
        return functionReturnValue;
    }

    public string[] gfnc_strFieldList(string strFileName, string strHDR = "YES")
    {
        int iCnt;
        StreamReader objReader = new StreamReader(strFileName, Encoding.GetEncoding("shift_jis"));
        string strLine = objReader.ReadLine();
        string[] functionReturnValue = null;
        objReader.Close();
        // An empty file has no header line, and so no fields.
        functionReturnValue = strLine == null ? new string[0] : strLine.Split(',');
        if (Strings.StrComp(strHDR, "NO", Microsoft.VisualBasic.CompareMethod.Binary) == 0)
        {
            for (iCnt = 0; iCnt < functionReturnValue.Length; iCnt++)
                functionReturnValue[iCnt] = "F" + (iCnt + 1).ToString();
        }
        return functionReturnValue;
    }

}
}
