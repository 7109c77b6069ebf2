CREATE TABLE XSETTING (useproxy BOOLEAN, proxy TEXT, port TEXT);
INSERT INTO XSETTING (useproxy, proxy, port) VALUES (0, '', '');
