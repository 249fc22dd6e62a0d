-- Two cards for trying the 系統更新 login: 0005 may open it, 0012 is refused.
INSERT INTO 使用者權限管理表 (ID卡號, 職稱) VALUES ('0005', '05組長'), ('0012', '12作業員');
