-- Lesson rows for the tests (none ship with the program).
DELETE FROM enwords; DELETE FROM commcourse; DELETE FROM conversations; DELETE FROM teachspeechs;
DELETE FROM readings; DELETE FROM usertable; DELETE FROM users;
INSERT INTO enwords (id, gride, title, englishwords, chinese, adtext, url, times) VALUES
 (1, 'Grade 1', 'Lesson 1', 'apple', '苹果', 'ad one', 'about:blank', 0),
 (2, 'Grade 1', 'Lesson 1', 'book', '书', 'ad two', 'about:blank', 0),
 (3, 'Grade 1', 'Lesson 1', 'cat', '猫', 'ad three', 'about:blank', 5),
 (4, 'Grade 2', 'Lesson 9', 'dog', '狗', 'ad four', 'about:blank', 0);
INSERT INTO commcourse (id, gride, title, english, chinese, gramer, adtext, url, times) VALUES
 (1, 'Book 1', 'Unit 1', 'Hello, Tom.', '你好，汤姆。', 'greeting', 'ad c1', 'about:blank', 0),
 (2, 'Book 1', 'Unit 1', 'How are you?', '你好吗？', NULL, 'ad c2', 'about:blank', 2),
 (3, 'Book 1', 'Unit 1', 'Fine, thanks!', '很好，谢谢！', 'reply', 'ad c3', 'about:blank', 0);
INSERT INTO conversations (id, gride, title, human, chinesehuman, viki, chineseviki, adtext, url, times) VALUES
 (1, 'Talk 1', 'At the shop', 'how much is it', '多少钱', 'it is ten yuan', '十元', 'ad v1', 'about:blank', 0),
 (2, 'Talk 1', 'At the shop', 'i will take it', '我买了', 'thank you', '谢谢', 'ad v2', 'about:blank', 3);
INSERT INTO teachspeechs (id, title, english, gramer, adtext, url, audio, times) VALUES
 (1, 'Speech 1', 'good morning', '早上好', 'ad s1', 'about:blank', 'morning.mp3', 0),
 (2, 'Speech 1', 'good night', '晚安', 'ad s2', 'about:blank', 'night.mp3', 7);
-- Row 2 of readings and of usertable has been deleted.
INSERT INTO readings (id, title, content, times) VALUES
 (1, 'My Day', 'I get up at seven.', 0),
 (3, 'The Sea', 'The sea is blue.', 4);
-- Users tom and ann, password secret (stored as its MD5).
INSERT INTO usertable (id, cardID, cardpass, gread, logntimes, experience, qqno) VALUES
 (1, 'tom', '5ebe2294ecd0e0f08eab7690d2a6ee69', 1, 1, 10, '1'),
 (3, 'ann', '5ebe2294ecd0e0f08eab7690d2a6ee69', 1, 1, 2000, '2');
