-- Base de datos BDCnr del sistema de comunicación remota.
-- Las columnas CnrLoc_UrlVideo, CnrLoc_Pdv, CnrTem_Tip y CnrTem_FecMin, la tabla CnrVersion y
-- la vista vwVta las agrega Verifica_Version al iniciar.
CREATE TABLE CnrLoc (CnrLoc_Clave char(3), CnrLoc_Nom char(50), CnrLoc_Url char(50), CnrLoc_Fec datetime, CnrLoc_Hor char(12), CnrLoc_Ven float, CnrLoc_Iva float, CnrLoc_Abi float, CnrLoc_Cor float, CnrLoc_Can float, CnrLoc_Pro float, CnrLoc_Cue int, CnrLoc_Cli int, CnrLoc_Plu int, CnrLoc_Fod char(6), CnrLoc_Foa char(6));
CREATE TABLE CnrCdx (CnrCdx_ClaveFecha char(12), CnrCdx_Clave char(3), CnrCdx_Fec datetime, CnrCdx_Ven float, CnrCdx_Iva float, CnrCdx_Abi float, CnrCdx_Cor float, CnrCdx_Can float, CnrCdx_Pro float, CnrCdx_Cue int, CnrCdx_Cli int, CnrCdx_Plu int, CnrCdx_Fod char(6), CnrCdx_Foa char(6));
CREATE TABLE CnrTem (CnrTem_Clave char(3), CnrTem_Loc char(3), CnrTem_Fec datetime);
INSERT INTO CnrTem VALUES ('001', NULL, NULL);
CREATE TABLE CnrPlu (CnrPlu_Plu char(5), CnrPlu_Nom char(50), CnrPlu_Nco char(40), CnrPlu_Can float, CnrPlu_Imp float);
CREATE TABLE CnrCat (CnrCat_Plu char(5), CnrCat_Nom char(50), CnrCat_Nco char(20), CnrCat_Pr1 float, CnrCat_Pr2 float, CnrCat_Pr3 float);
-- Contraseña de acceso (frmCnr_Acceso, frmCnr_ModPsw); la inicial es 1234.
CREATE TABLE CnrPsw (CnrPsw_Psw char(20));
INSERT INTO CnrPsw VALUES ('1234');
