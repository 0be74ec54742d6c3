-- WELNONO's tables and the PostgreSQL functions that stand for its stored procedures.
-- Each procedure reads the table of the same name; parameters come in the order the DAL adds them.

-- Welfare: education aid, by serial number.
CREATE TABLE Ho_sFtchEduAid (SlNo text PRIMARY KEY, EmpName text, Amount numeric);
CREATE FUNCTION Ho_sFtchEduAid(p_SlNo text) RETURNS SETOF Ho_sFtchEduAid LANGUAGE sql AS $$ SELECT * FROM Ho_sFtchEduAid WHERE SlNo = p_SlNo $$;

-- Welfare: education loans, by serial number.
CREATE TABLE Ho_sFtchEduLon (SlNo text PRIMARY KEY, EmpName text, Amount numeric);
CREATE FUNCTION Ho_sFtchEduLon(p_SlNo text) RETURNS SETOF Ho_sFtchEduLon LANGUAGE sql AS $$ SELECT * FROM Ho_sFtchEduLon WHERE SlNo = p_SlNo $$;

-- Welfare: fund position, by serial number.
CREATE TABLE Ho_sFtchFndpsn (SlNo text PRIMARY KEY, EmpName text, Amount numeric);
CREATE FUNCTION Ho_sFtchFndpsn(p_SlNo text) RETURNS SETOF Ho_sFtchFndpsn LANGUAGE sql AS $$ SELECT * FROM Ho_sFtchFndpsn WHERE SlNo = p_SlNo $$;

-- Welfare: medical aid, by serial number.
CREATE TABLE HO_sFtchMedAid (SlNo text PRIMARY KEY, EmpName text, Amount numeric);
CREATE FUNCTION HO_sFtchMedAid(p_SlNo text) RETURNS SETOF HO_sFtchMedAid LANGUAGE sql AS $$ SELECT * FROM HO_sFtchMedAid WHERE SlNo = p_SlNo $$;

-- Welfare: solatium, by serial number.
CREATE TABLE HO_sFtchSolatium (SlNo text PRIMARY KEY, EmpName text, Amount numeric);
CREATE FUNCTION HO_sFtchSolatium(p_SlNo text) RETURNS SETOF HO_sFtchSolatium LANGUAGE sql AS $$ SELECT * FROM HO_sFtchSolatium WHERE SlNo = p_SlNo $$;

-- Welfare: top scorers, by serial number.
CREATE TABLE HO_sFtchTopScr (SlNo text PRIMARY KEY, EmpName text, Amount numeric);
CREATE FUNCTION HO_sFtchTopScr(p_SlNo text) RETURNS SETOF HO_sFtchTopScr LANGUAGE sql AS $$ SELECT * FROM HO_sFtchTopScr WHERE SlNo = p_SlNo $$;

-- Welfare: uniforms, by serial number.
CREATE TABLE HO_sFtchUniform (SlNo text PRIMARY KEY, EmpName text, Amount numeric);
CREATE FUNCTION HO_sFtchUniform(p_SlNo text) RETURNS SETOF HO_sFtchUniform LANGUAGE sql AS $$ SELECT * FROM HO_sFtchUniform WHERE SlNo = p_SlNo $$;

-- Grievance register, by serial number.
CREATE TABLE CRT_sViewSGrireg (SlNo text PRIMARY KEY, CusName text, Grievance text);
CREATE FUNCTION CRT_sViewSGrireg(p_SlNo text) RETURNS SETOF CRT_sViewSGrireg LANGUAGE sql AS $$ SELECT * FROM CRT_sViewSGrireg WHERE SlNo = p_SlNo $$;

-- Customer constitutions (individual, firm, ...).
CREATE TABLE CUS_sConstIndividual (ConstId text PRIMARY KEY, ConstName text);
CREATE FUNCTION CUS_sConstIndividual() RETURNS SETOF CUS_sConstIndividual LANGUAGE sql AS $$ SELECT * FROM CUS_sConstIndividual ORDER BY ConstId $$;

-- Customers, looked up by checksum and customer id.
CREATE TABLE CUS_sSelCheckSum (CusId text PRIMARY KEY, CheckSum text, CusName text);
CREATE FUNCTION CUS_sSelCheckSum(p_CheckSum text, p_CusId text) RETURNS SETOF CUS_sSelCheckSum LANGUAGE sql AS $$ SELECT * FROM CUS_sSelCheckSum WHERE CheckSum = p_CheckSum AND CusId = p_CusId $$;

-- Branch names, by branch id.
CREATE TABLE SAM_sCOMBranchName (BrId text PRIMARY KEY, BrName text);
CREATE FUNCTION SAM_sCOMBranchName(p_BrId text) RETURNS SETOF SAM_sCOMBranchName LANGUAGE sql AS $$ SELECT * FROM SAM_sCOMBranchName WHERE BrId = p_BrId $$;

-- Seller masters, by branch id and seller code.
CREATE TABLE FAM_sSELMasterCreation (BrId text, SellerCode text, SellerName text, PRIMARY KEY (BrId, SellerCode));
CREATE FUNCTION FAM_sSELMasterCreation(p_BrId text, p_SellerCode text) RETURNS SETOF FAM_sSELMasterCreation LANGUAGE sql AS $$ SELECT * FROM FAM_sSELMasterCreation WHERE BrId = p_BrId AND SellerCode = p_SellerCode $$;

-- Business rules of a screen (menu id) and operation: Condition is a DataTable expression that
-- every data row must meet, ErrMsg the message shown when one does not.
CREATE TABLE BR_sSelRules (MnuId text, OprtnTag text, Condition text NOT NULL, ErrMsg text NOT NULL, Overridable boolean NOT NULL DEFAULT false);
CREATE FUNCTION BR_sSelRules(p_MnuId text, p_OprtnTag text) RETURNS SETOF BR_sSelRules LANGUAGE sql AS $$ SELECT * FROM BR_sSelRules WHERE MnuId = p_MnuId AND OprtnTag = p_OprtnTag $$;
